Option Strict On
#Region "Imports"

Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D
Imports System.Reflection

#End Region 'Imports ======================================================================================

''' <summary>
''' properties for Dalrelia document
''' </summary>
''' <remarks></remarks>
<Serializable(), _
AttributeUsage(AttributeTargets.All)> _
Partial Public Class cProperties 'Dalrelia-e Properties
    Inherits System.Attribute

#Region "Region Serialization"

    ''' <summary>
    ''' Builds only the sub-objects that need neither a project nor a screen resolution: the note
    ''' and name text-box defaults, each tagged with its note type, the marker-line default, the
    ''' toolbars and a plain StringFormat. Chart colors, line styles, the milestone default, the
    ''' GUID, the project and every pen stay Nothing. An instance made this way has to be filled by
    ''' Load before it is saved or drawn, since Save dereferences mChartColor, the line styles and
    ''' the class calendar.
    ''' </summary>
    Public Sub New()
        Me.mClassCalendarID = 0
        Me.mDisplayActivities = True
        Me.mLastDisplayedPropertyPage = DalreliaGeneral.ePropertyPage.General
        Me.mDisplayTaskProgressAsHatchStyle = True
        ' The progress offset starts at zero in both inches and pixels, so the two stay consistent
        ' until the TaskProgressOffsetInches setter or UpdatePensAndBrushes recomputes the pixel
        ' value.
        Me.mTaskProgressOffsetInches = 0.0!
        Me.mTaskProgressOffsetPixels = 0
        Me.mTaskFillEndHandle = True
        Me.mNotesDefaultChart = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNote)
        Me.mNotesDefaultChartRTF = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNoteRTF)
        Me.mNotesDefaultBand = New cPropertiesTextBox(DalreliaGeneral.eNoteType.BandNote)
        Me.mNotesDefaultTask = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskNote)
        Me.mTaskNameDefault = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskName)
        Me.mMileStoneNameDefault = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MileStoneName)
        Me.mBandNameDefault = New cPropertiesTextBox(DalreliaGeneral.eNoteType.BandName)
        Me.mNotesDefaultMarkerLine = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MarkerNote)
        Me.mNotesDefaultResource = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ResourceName)
        Me.mMarkerLineDefault = New cPropertiesMarkerLine()
        Me.tPropertiesToolBars = New cPropertiesToolBars()
        Me.tLockPrintToDisplaySettings = True
        Me.mFormatTaskText = New StringFormat()
    End Sub

    ''' <summary>
    ''' Builds a complete new set. It starts with the same sub-object defaults as the parameterless
    ''' constructor, then takes an ID and name from the project, stores the display resolution,
    ''' fills the shared pixel factors, builds line styles from My.Settings and finally creates the
    ''' pens. Order matters: sPixelsXPerInch must be set before the cLineStyle objects and the inch
    ''' setters use it, and CreatePensAndBrushes must run last because it reads the line styles and
    ''' mChartColor.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, _
                   ByVal pXPixelsPerInch As Single, _
                   ByVal pYPixelsPerInch As Single)
        Me.mClassCalendarID = 0
        Me.mDisplayActivities = True
        Me.mLastDisplayedPropertyPage = DalreliaGeneral.ePropertyPage.General
        Me.mDisplayTaskProgressAsHatchStyle = True
        Me.mTaskProgressOffsetInches = 0.0!
        Me.mTaskProgressOffsetPixels = 0
        Me.mTaskFillEndHandle = True
        Me.mNotesDefaultChart = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNote)
        Me.mNotesDefaultChartRTF = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNoteRTF)
        Me.mNotesDefaultBand = New cPropertiesTextBox(DalreliaGeneral.eNoteType.BandNote)
        Me.mNotesDefaultTask = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskNote)
        Me.mTaskNameDefault = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskName)
        Me.mMileStoneNameDefault = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MileStoneName)
        Me.mBandNameDefault = New cPropertiesTextBox(DalreliaGeneral.eNoteType.BandName)
        Me.mNotesDefaultMarkerLine = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MarkerNote)
        Me.mNotesDefaultResource = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ResourceName)
        Me.mMarkerLineDefault = New cPropertiesMarkerLine()
        Me.tPropertiesToolBars = New cPropertiesToolBars()
        Me.tLockPrintToDisplaySettings = True
        Me.mFormatTaskText = New StringFormat()
        Dim mySettings As My.MySettings
        ' Without a project the set is numbered 1. Otherwise the project's sTotalProperties
        ' counter is incremented and becomes the ID, so the project's first set gets 1 and its
        ' fourth gets 4.
        If pProject Is Nothing Then
            Me.mID = 1
        Else
            Me.mProject = pProject
            Me.mProject.sTotalProperties += 1
            Me.mID = Me.mProject.sTotalProperties

            ' The class calendar defaults to the project's first calendar only when the project
            ' already has a ProjSpan. Otherwise mClassCalendar stays Nothing, and Save, which
            ' writes its gID, would throw inside its Try and return False until a calendar is
            ' assigned.
            If Not Me.mProject.ProjSpan Is Nothing Then
                Me.mClassCalendar = Me.mProject.ProjSpan.Calendars.FirstCalendar
            End If
        End If

        ' ID 1 always gets the name Default, whether it came from a missing project or from the
        ' project's counter. Format pads other IDs to at least three digits: ID 7 gives Properties
        ' #007, and ID 1234 gives Properties #1234.
        If Me.mID = 1 Then
            Me.mName = "Default"
        Else
            Me.mName = "Properties #" & Format(Me.mID, "000")
        End If


        mySettings = My.Settings
        ' The GUID is what ResetSettingsAfterLoad and colProperties.ItemGUIDof use to match this
        ' set with one already in a project; mID plays no part in that lookup.
        Me.gID = Guid.NewGuid()
        ' The milestone default is named after the set's name at creation; later renames through
        ' Name do not reach it.
        Me.mMileStoneDefault = New cPropertiesMileStone(Me.mName)
        Me.mXDisplayPixelsPerInch = pXPixelsPerInch
        Me.mYDisplayPixelsPerInch = pYPixelsPerInch

        ' The shared pixel factors are filled only when they are still zero and are not
        ' overwritten here, so a later set created with a different resolution still converts with
        ' the first values. Example: 96 pixels per inch gives 96 / 72 = 1.333 pixels per point.
        If sPixelsXPerInch = 0 Then
            sPixelsXPerInch = Me.mXDisplayPixelsPerInch
            sPixelsXPerPoint = sPixelsXPerInch / 72.0!
        End If
        If sPixelsYPerInch = 0 Then
            sPixelsYPerInch = Me.mYDisplayPixelsPerInch
            sPixelsYPerPoint = sPixelsYPerInch / 72.0!
        End If


        Me.mDalreliaTasks = True ' Set Dalrelia Tasks at Project Creation (Once Tasks Are Created One Is forever)
        Me.mImportFileType = 0
        Me.mForceNewRowOnConnectedTaskNoRelation = False
        ' Two rows between band summary lines is the starting value; RowsBetweenBandLines exposes
        ' it as a Short.
        Me.mRowsBetweenBandLines = 2
        Me.mDisplayNoteMinWidthInches = 0.5!
        ' TaskBarOffset goes through its setter, which rounds an odd pixel count up. At 96 DPI,
        ' CInt(0.07 * 96) = CInt(6.72) = 7, which is stored as 8, with a half of 4 and a double of
        ' 16.
        Me.TaskBarOffset = CInt(0.07 * Me.mXDisplayPixelsPerInch)
        Me.mChartColor = New cColorChart()
        Me.mWorkHoursPerDay = 8.0#
        Me.mWorkHoursPerWeek = 40.0#
        Me.mTaskBarStyle = DalreliaGeneral.eTaskBarStyle.LineCircle
        ' Each default line style takes its color from the fresh cColorChart and its width and
        ' dash from My.Settings, which SaveProjectLineStylesToDefault writes, so a user's saved
        ' defaults reach new sets here. Widths convert with the shared X factor rather than the
        ' pXPixelsPerInch argument; the two differ only when the shared value was set earlier from
        ' another resolution.
        Me.mTaskBarLineStyle = New cLineStyle(Me.mChartColor.TaskLine, _
                                              mySettings.TaskDefaultTaskBarWidthInches, _
                                              mySettings.TaskDefaultTaskBarDashStyle, _
                                              sPixelsXPerInch)
        Me.mTaskBarProgressLineStyle = New cLineStyle(Me.mChartColor.Progress, _
                                                      mySettings.TaskDefaultProgressWidthInches, _
                                                      mySettings.TaskDefaultProgressDashStyle, _
                                                      sPixelsXPerInch)
        Me.mBandSummaryBarLineStyle = New cLineStyle(Me.mChartColor.BandSummary, _
                                                     mySettings.BandDefaultBarWidthInches, _
                                                     mySettings.BandDefaultBarDashStyle, _
                                                     sPixelsXPerInch)
        ' The bar end and to-parent styles use their own chart colors, BandSummaryEnd and
        ' BandSummaryToParent, which matters because the OnDeserialized fallbacks use BandSummary
        ' for all three.
        Me.mBandSummaryBarEndLineStyle = New cLineStyle(Me.mChartColor.BandSummaryEnd, _
                                                        mySettings.BandDefaultBarEndWidthInches, _
                                                        mySettings.BandDefaultBarEndDashStyle, _
                                                        sPixelsXPerInch)
        Me.mBandSummaryBarToParentLineStyle = New cLineStyle(Me.mChartColor.BandSummaryToParent, _
                                                             mySettings.BandDefaultParentLineWidthInches, _
                                                             mySettings.BandDefaultParentLineDashStyle, _
                                                             sPixelsXPerInch)
        'Take care of pixels also with this routine

        Me.TaskSelectionHeightInches = mySettings.TaskDefaultSelectionHeightInches
        ' The task line height reuses the task-bar width setting. Like the selection height above,
        ' its setter fills the pixel value from sPixelsXPerInch and sets mChangesNotSaved.
        Me.TaskLineHeightInches = mySettings.TaskDefaultTaskBarWidthInches
        Me.TaskLineEndRadiusInches = 0.04F
        ' With the LineCircle style set above, this setter leaves the selection height alone;
        ' under the Rectangle style it would replace it with 0.25 inch.
        Me.TaskRectangleHeightInches = 0.25F
        Me.mChartAllowStartedTasksToBeMoved = True
        ' Relationship and duration units both start in days, and both display and print
        ' measurements start in the US standard system.
        Me.mUnitsRelationshipTime = UnitsTime.eUnitsDays
        Me.mUnitsDurationTime = UnitsTime.eUnitsDays
        Me.mUnitsPrint = DalreliaGeneral.eMeasurementSystem.USStandard
        Me.mUnitsDisplay = DalreliaGeneral.eMeasurementSystem.USStandard
        Me.mChartShowNotes = True

        mySettings = Nothing

        ' CreatePensAndBrushes first calls SetDefaultValues, which reapplies the My.Settings
        ' widths to the line styles, and then builds every pen from those widths and from
        ' mProject.PropertiesChart. With pProject Nothing that read throws inside
        ' CreatePensAndBrushesForDisplay's Try, which only prints, so the pens stay Nothing until
        ' a later UpdatePensAndBrushes rebuilds them.
        Me.CreatePensAndBrushes()
        ' The inch setters above set mChangesNotSaved to True, so it is cleared last to mark a new
        ' set as unchanged.
        Me.mChangesNotSaved = False
        Return
    End Sub

    ''' <summary>
    ''' BinaryFormatter calls this before writing the object, for example from Clone. It clears the
    ''' t-prefixed fields and the matching cColorChart values, so they are written as Nothing. The
    ''' clearing changes this live instance, not a copy, so the line-style, toolbar, link, font and
    ''' print fields of the object being serialized are Nothing afterwards as well.
    ''' </summary>
    <OnSerializing()> _
    Private Sub OnSerializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim myMessage As String = "+++++>Serializing Properties: " & Me.mName
            LogMessage(LogFileName, myMessage)
        End If
        Me.ZeroOutPropertiesMovedToPropertiesChart()
        Me.ZeroOutPropertiesMovedToPropertiesCalendar()
    End Sub

    ''' <summary>
    ''' Only logs, and only when the debug level is above 3. The fields cleared in OnSerializing are
    ''' not restored here.
    ''' </summary>
    <OnSerialized()> _
    Private Sub OnSerialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim myMessage As String = "+++++<Serialized Properties: " & Me.mName
            LogMessage(LogFileName, myMessage)
        End If
    End Sub

    ''' <summary>
    ''' Only logs, and only when the debug level is above 3; the real repair work happens in
    ''' OnDeserialized once all fields are filled.
    ''' </summary>
    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim myMessage As String = "....>OnDeserializing cProperties"
            LogMessage(LogFileName, myMessage)
        End If
    End Sub

    ''' <summary>
    ''' Repairs an object just rebuilt by BinaryFormatter. Members that can come back Nothing are
    ''' recreated, the project is reattached, and the pens, which are not serialized, are rebuilt.
    ''' The line styles must exist before UpdatePensAndBrushes runs: with all pens Nothing it falls
    ''' through to CreatePensAndBrushesForDisplay, which reads their pixel widths and calls
    ''' UpdatePen on them.
    ''' </summary>
    <OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        Dim myMessage As String
        If DebugLevel1 > 3 Then
            myMessage = "....>OnDeserialized cProperties:" & Me.mID.ToString & "-" & Me.mName
            LogMessage(LogFileName, myMessage)
        End If
        CheckForVersionPriorTo030210005(Me.mDalreliaVersionNumber)
        ' mProject is NonSerialized, so it always comes back Nothing and is set to CasProj here;
        ' Clone then replaces it with its own project argument.
        If Me.mProject Is Nothing Then Me.mProject = CasProj
        If Me.mTaskBarLineStyle Is Nothing Then
            ' The task-bar fallbacks rebuild from the inch widths kept in the plain fields, with a
            ' solid dash for the bar and a Custom dash for progress.
            Me.mTaskBarLineStyle = New cLineStyle(Me.mChartColor.TaskLine, Me.mTaskLineWidthInches, DashStyle.Solid, sPixelsXPerInch)
        End If
        If Me.mTaskBarProgressLineStyle Is Nothing Then
            Me.mTaskBarProgressLineStyle = New cLineStyle(Me.mChartColor.Progress, Me.mTaskLineProgressWidthInches, DashStyle.Custom, sPixelsXPerInch)
        End If
        ' The three band fallbacks use fixed widths of 0.06, 0.06 and 0.04 inch. All three take
        ' the BandSummary color, not the separate end and to-parent colors the constructor uses.
        If Me.mBandSummaryBarLineStyle Is Nothing Then
            Me.mBandSummaryBarLineStyle = New cLineStyle(Me.mChartColor.BandSummary, 0.06F, DashStyle.Dash, sPixelsXPerInch)
        End If
        If Me.mBandSummaryBarEndLineStyle Is Nothing Then
            Me.mBandSummaryBarEndLineStyle = New cLineStyle(Me.mChartColor.BandSummary, 0.06F, DashStyle.Solid, sPixelsXPerInch)
        End If
        If Me.mBandSummaryBarToParentLineStyle Is Nothing Then
            Me.mBandSummaryBarToParentLineStyle = New cLineStyle(Me.mChartColor.BandSummary, 0.04F, DashStyle.Dash, sPixelsXPerInch)
        End If
        ' A zero end height is treated as missing. Going through the property also fills the pixel
        ' and half-pixel heights and sets mChangesNotSaved.
        If Me.mBandSummaryBarEndHeightInches = 0 Then
            Me.BandSummaryBarEndHeightInches = My.Settings.BandDefaultBarEndHeightInches
        End If
        If Me.mNotesDefaultChartRTF Is Nothing Then
            Me.mNotesDefaultChartRTF = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNoteRTF)
        End If
        If Me.mNotesDefaultResource Is Nothing Then
            Me.mNotesDefaultResource = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ResourceName)
        End If
        ' UpdatePensAndBrushes needs mProject, which CasProj has just supplied, for the band-line
        ' brush and the chart colors.
        Me.UpdatePensAndBrushes()
        ' Task sizes are recomputed with the resolution stored in the set, not the shared
        ' sPixelsXPerInch. ResetCollectionsAfterLoad later overwrites that stored value with the
        ' shared one.
        Me.UpdateTaskProperties(Me.mXDisplayPixelsPerInch)
        If Me.mMarkerLineDefault Is Nothing Then Me.mMarkerLineDefault = New cPropertiesMarkerLine()
        If Me.mMileStoneDefault Is Nothing Then Me.mMileStoneDefault = New cPropertiesMileStone(Me.mName)
        ' An empty GUID, compared through its text form, is replaced with a new one, so ItemGUIDof
        ' can tell this set apart from others.
        If Me.mGUID.ToString = Guid.Empty.ToString Then Me.mGUID = Guid.NewGuid()
        ' The end-handle fill flag is forced on whatever value the stream held.
        Me.mTaskFillEndHandle = True
    End Sub

    ''' <summary>
    ''' Merges a freshly loaded set into the project's collection by GUID and returns the instance
    ''' the caller should keep. If no set with this GUID exists, this object is adopted: it is tied
    ''' to pProject, stamped with the running application's version, given ID 0 and the project's
    ''' name, and added. If one exists, that existing object takes this one's settings through
    ''' SetPropertySettingsEqual and is returned instead, so references to the existing set stay
    ''' valid. Either way the returned set gets refreshed pens and pixel sizes based on the shared X
    ''' resolution.
    ''' </summary>
    Public Function ResetSettingsAfterLoad(ByVal pProject As cDalreliaProject, _
                                           ByVal pRows As colChartRows, _
                                           ByVal pBands As colBands, _
                                           ByVal pTasks As colTasks, _
                                           ByVal pNewProperties As colProperties, _
                                           ByVal pProjProperties As colProperties) As cProperties
        Dim myProperties As cProperties = pProjProperties.ItemGUIDof(Me.gID)
        If myProperties Is Nothing Then
            Me.mProject = pProject
            Me.mDalreliaVersionNumber = My.Application.Info.Version
            Me.mID = 0
            Me.mProjectName = pProject.Name
            Me.UpdatePensAndBrushes()
            pProjProperties.AddByGUID(Me)
            myProperties = Me
        Else
            ' The existing set keeps its own ID, GUID and project; only the settings, line styles
            ' and pens come from this freshly loaded object.
            myProperties.SetPropertySettingsEqual(Me)
        End If
        ' This runs for both branches, so the adopted object is refreshed twice; the second pass
        ' also recomputes task pixel sizes from sPixelsXPerInch.
        myProperties.UpdatePensAndBrushes()
        myProperties.UpdateTaskProperties(sPixelsXPerInch)
        Return myProperties
    End Function

    ''' <summary>
    ''' Copies every persisted setting and pen of pNewProperties into this set while keeping this
    ''' set's ID, GUID and project. Some members end up shared with the source: mChartColor,
    ''' mCustomColors and both task line styles are the same objects afterwards. The band line
    ''' styles, note defaults, milestone, marker line and pens are cloned. Every source pen, brush
    ''' and sub-object must be non-Nothing, since each one is cloned, and this set's project must
    ''' have a ProjSpan for the calendar copy.
    ''' </summary>
    Public Sub SetPropertySettingsEqual(ByVal pNewProperties As cProperties)
        With pNewProperties
            Me.mClonedFromID = .mClonedFromID
            Me.mClonedFromGuid = .mClonedFromGuid
            Me.mName = .mName
            Me.mClassCalendarID = (.mClassCalendarID)
            ' The calendar is duplicated into this set's project through CopyCalendar rather than
            ' shared, so it is Me.mProject, not the source's project, that receives the copy.
            Me.mClassCalendar = Me.mProject.ProjSpan.Calendars.CopyCalendar(Me.mProject, .mClassCalendar, Nothing)
            Me.mDisplayActivities = .mDisplayActivities
            Me.mImportFileType = .mImportFileType
            Me.mProjectFileType = .mProjectFileType
            Me.mForceNewRowOnConnectedTaskNoRelation = .mForceNewRowOnConnectedTaskNoRelation
            Me.mCustomColors = .mCustomColors
            Me.mRowsBetweenBandLines = .mRowsBetweenBandLines
            Me.mWorkHoursPerDay = .mWorkHoursPerDay
            Me.mWorkHoursPerWeek = .mWorkHoursPerWeek
            ' The chart color object is shared, not cloned, so a color change made through either
            ' set afterwards shows in both.
            Me.mChartColor = .mChartColor
            Me.mChartMaintainPredecessorIntegrity = (.mChartMaintainPredecessorIntegrity)
            Me.mChartMaintainSuccessorIntegrity = (.mChartMaintainSuccessorIntegrity)
            Me.mDisplayLinksWithNoPredecessorColor = (.mDisplayLinksWithNoPredecessorColor)
            Me.mDisplayPrintZones = (.mDisplayPrintZones)
            Me.mXDisplayPixelsPerInch = .mXDisplayPixelsPerInch
            Me.mYDisplayPixelsPerInch = .mYDisplayPixelsPerInch
            Me.mUnitsDisplay = (.mUnitsDisplay)
            Me.mUnitsPrint = (.mUnitsPrint)
            Me.mDisplayNoteMinWidthInches = (.mDisplayNoteMinWidthInches)
            Me.mDisplayNoteMinWidthPixels = (.mDisplayNoteMinWidthPixels)
            Me.mChartCalendarHeightPixels = (.mChartCalendarHeightPixels)
            Me.mChartAllowStartedTasksToBeMoved = (.mChartAllowStartedTasksToBeMoved)
            Me.mTaskLineHeightInches = (.mTaskLineHeightInches)
            Me.mTaskLineHeightPixels = (.mTaskLineHeightPixels)
            Me.mTaskBarStyle = (.mTaskBarStyle)
            Me.mTaskRectangleHeightInches = (.mTaskRectangleHeightInches)
            Me.mTaskRectangleHeightPixels = (.mTaskRectangleHeightPixels)
            Me.mTaskLineWidthInches = (.mTaskLineWidthInches)
            ' Both task-bar line styles are assigned by reference, so resizing the task bar
            ' through either set changes it for both, while the band styles below are cloned.
            Me.mTaskBarLineStyle = (.mTaskBarLineStyle)
            Me.mTaskLineEndRadiusInches = (.mTaskLineEndRadiusInches)
            Me.mTaskLineEndRadiusPixels = (.mTaskLineEndRadiusPixels)
            Me.mTaskLineProgressWidthInches = (.mTaskLineProgressWidthInches)
            Me.mTaskBarProgressLineStyle = (.mTaskBarProgressLineStyle)
            Me.mDisplayTaskProgressAsHatchStyle = (.mDisplayTaskProgressAsHatchStyle)
            Me.mTaskProgressOffsetInches = (.mTaskProgressOffsetInches)
            Me.mTaskProgressOffsetPixels = (.mTaskProgressOffsetPixels)
            Me.mSummaryLineEndRadiusInches = (.mSummaryLineEndRadiusInches)
            Me.mSummaryLineEndRadiusPixels = (.mSummaryLineEndRadiusPixels)
            Me.mTaskBarOffset = (.mTaskBarOffset)
            Me.mTaskBarOffset2X = (.mTaskBarOffset2X)
            Me.mTaskBarOffsetHalf = (.mTaskBarOffsetHalf)
            Me.mTaskSelectionHeightInches = (.mTaskSelectionHeightInches)
            Me.mTaskSelectionHeightHalfInches = (.mTaskSelectionHeightHalfInches)
            Me.mTaskSelectionHeightPixels = (.mTaskSelectionHeightPixels)
            Me.mTaskSelectionHeightHalfPixels = (.mTaskSelectionHeightHalfPixels)
            Me.mTaskFillEndHandle = (.mTaskFillEndHandle)
            Me.mBandSummaryBarLineStyle = .mBandSummaryBarLineStyle.Clone
            Me.mBandSummaryBarEndLineStyle = .mBandSummaryBarEndLineStyle.Clone
            Me.mBandSummaryBarToParentLineStyle = .mBandSummaryBarToParentLineStyle.Clone
            ' Assigned through the property, so the pixel and half-pixel heights follow from the
            ' current shared X resolution rather than the source's pixel values. The property also
            ' sets mChangesNotSaved, which is why the flag is cleared only further down.
            Me.BandSummaryBarEndHeightInches = (.mBandSummaryBarEndHeightInches)
            Me.mMileStoneDefault = (.mMileStoneDefault.Clone)
            Me.mChartShowNotes = (.mChartShowNotes)
            Me.mPrintNotes = (.mPrintNotes)
            Me.mNotesDefaultChart = (.mNotesDefaultChart.Clone)
            Me.mNotesDefaultChartRTF = (.mNotesDefaultChartRTF.Clone)
            Me.mNotesDefaultBand = (.mNotesDefaultBand.Clone)
            Me.mNotesDefaultTask = (.mNotesDefaultTask.Clone)
            Me.mTaskNameDefault = (.mTaskNameDefault.Clone)
            Me.mMileStoneNameDefault = (.mMileStoneNameDefault.Clone)
            Me.mBandNameDefault = (.mBandNameDefault.Clone)
            Me.mNotesDefaultMarkerLine = (.mNotesDefaultMarkerLine.Clone)
            Me.mNotesDefaultResource = (.mNotesDefaultResource.Clone)
            ' The marker line clone receives this set's project, so the copy belongs to the target
            ' project rather than the source's.
            Me.mMarkerLineDefault = (.mMarkerLineDefault.Clone(Me.mProject))
            Me.mUnitsRelationshipTime = (.mUnitsRelationshipTime)
            Me.mUnitsDurationTime = (.mUnitsDurationTime)
            ' Cleared after the property assignment above, which had set it to True, so a copied
            ' set counts as unchanged.
            Me.mChangesNotSaved = False

            ' Pens and brushes are cloned, so disposing or recoloring the source's objects leaves
            ' this set's objects untouched.
            Me.mPenTaskNoWorkSpan = CType(.mPenTaskNoWorkSpan.Clone, Pen)
            Me.mPenTaskNormal = CType(.mPenTaskNormal.Clone, Pen)
            Me.mPenTaskSelected = CType(.mPenTaskSelected.Clone, Pen)
            Me.mPenTaskShadow = CType(.mPenTaskShadow.Clone, Pen)
            Me.mPenTaskPredecessor = CType(.mPenTaskPredecessor.Clone, Pen)
            Me.mPenTaskSuccessor = CType(.mPenTaskSuccessor.Clone, Pen)

            Me.mPenMileStoneBorder = CType(.mPenMileStoneBorder.Clone, Pen)
            Me.mBrushMileStoneFill = CType(.mBrushMileStoneFill.Clone, SolidBrush)

            Me.mPenBandActive = CType(.mPenBandActive.Clone, Pen)
            Me.mPenBandSummary = CType(.mPenBandSummary.Clone, Pen)
            Me.mPenFrozen = CType(.mPenFrozen.Clone, Pen)
            Me.mBrushFrozen = CType(.mBrushFrozen.Clone, SolidBrush)

            Me.mPenProgress = CType(.mPenProgress.Clone, Pen)
            Me.mPenHatchProgress = CType(.mPenHatchProgress.Clone, Pen)
            Me.mBrushHatchProgress = CType(.mBrushHatchProgress.Clone, HatchBrush)
            Me.mBrushTaskComplete = CType(.mBrushTaskComplete.Clone, SolidBrush)
            Me.mBrushTaskNormal = CType(.mBrushTaskNormal.Clone, SolidBrush)
            Me.mBrushTaskSelected = CType(.mBrushTaskSelected.Clone, SolidBrush)
            Me.mBrushTaskImpacted = CType(.mBrushTaskImpacted.Clone, SolidBrush)
            Me.mBrushTaskNoPreds = CType(.mBrushTaskNoPreds.Clone, SolidBrush)
            Me.mBrushTaskCritical = CType(.mBrushTaskCritical.Clone, SolidBrush)
            Me.mBrushTaskNoWorkSpan = CType(.mBrushTaskNoWorkSpan.Clone, SolidBrush)
            Me.mBrushTaskText = CType(.mBrushTaskText.Clone, SolidBrush)
            Me.mFormatTaskText = CType(Me.mFormatTaskText.Clone, StringFormat)
            Me.mBrushTaskTextBox = CType(.mBrushTaskTextBox.Clone, SolidBrush)
            Me.mPenTaskTextBox = CType(.mPenTaskTextBox.Clone, Pen)

        End With
    End Sub

    ''' <summary>
    ''' Works like SetPropertySettingsEqual, but also copies the calendar GUID, the last property
    ''' page, mDalreliaTasks and the selected band pen. It shares the source's calendar and marker
    ''' line objects instead of copying them. This set's GUID, ID and project are kept.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pNewProperties As cProperties)
        With pNewProperties
            Me.mClonedFromID = .mClonedFromID
            Me.mClonedFromGuid = .mClonedFromGuid
            Me.mName = .mName
            Me.mClassCalendarID = (.mClassCalendarID)
            Me.mClassCalendar = (.mClassCalendar)
            Me.mClassCalendarGUID = (.mClassCalendarGUID)
            Me.mDisplayActivities = .mDisplayActivities
            Me.mLastDisplayedPropertyPage = (.mLastDisplayedPropertyPage)
            Me.mDalreliaTasks = (.mDalreliaTasks)
            Me.mImportFileType = .mImportFileType
            Me.mProjectFileType = .mProjectFileType
            Me.mForceNewRowOnConnectedTaskNoRelation = .mForceNewRowOnConnectedTaskNoRelation
            Me.mCustomColors = .mCustomColors
            Me.mRowsBetweenBandLines = .mRowsBetweenBandLines
            Me.mWorkHoursPerDay = .mWorkHoursPerDay
            Me.mWorkHoursPerWeek = .mWorkHoursPerWeek
            Me.mChartColor = .mChartColor
            Me.mChartMaintainPredecessorIntegrity = (.mChartMaintainPredecessorIntegrity)
            Me.mChartMaintainSuccessorIntegrity = (.mChartMaintainSuccessorIntegrity)
            Me.mDisplayLinksWithNoPredecessorColor = (.mDisplayLinksWithNoPredecessorColor)
            Me.mDisplayPrintZones = (.mDisplayPrintZones)
            Me.mXDisplayPixelsPerInch = .mXDisplayPixelsPerInch
            Me.mYDisplayPixelsPerInch = .mYDisplayPixelsPerInch
            Me.mUnitsDisplay = (.mUnitsDisplay)
            Me.mUnitsPrint = (.mUnitsPrint)
            Me.mDisplayNoteMinWidthInches = (.mDisplayNoteMinWidthInches)
            Me.mDisplayNoteMinWidthPixels = (.mDisplayNoteMinWidthPixels)
            Me.mChartCalendarHeightPixels = (.mChartCalendarHeightPixels)
            Me.mChartAllowStartedTasksToBeMoved = (.mChartAllowStartedTasksToBeMoved)
            Me.mTaskLineHeightInches = (.mTaskLineHeightInches)
            Me.mTaskLineHeightPixels = (.mTaskLineHeightPixels)
            Me.mTaskBarStyle = (.mTaskBarStyle)
            Me.mTaskRectangleHeightInches = (.mTaskRectangleHeightInches)
            Me.mTaskRectangleHeightPixels = (.mTaskRectangleHeightPixels)
            Me.mTaskLineWidthInches = (.mTaskLineWidthInches)
            Me.mTaskBarLineStyle = (.mTaskBarLineStyle)
            Me.mTaskLineEndRadiusInches = (.mTaskLineEndRadiusInches)
            Me.mTaskLineEndRadiusPixels = (.mTaskLineEndRadiusPixels)
            Me.mTaskLineProgressWidthInches = (.mTaskLineProgressWidthInches)
            Me.mTaskBarProgressLineStyle = (.mTaskBarProgressLineStyle)
            Me.mDisplayTaskProgressAsHatchStyle = (.mDisplayTaskProgressAsHatchStyle)
            Me.mTaskProgressOffsetInches = (.mTaskProgressOffsetInches)
            Me.mTaskProgressOffsetPixels = (.mTaskProgressOffsetPixels)
            Me.mSummaryLineEndRadiusInches = (.mSummaryLineEndRadiusInches)
            Me.mSummaryLineEndRadiusPixels = (.mSummaryLineEndRadiusPixels)
            Me.mTaskBarOffset = (.mTaskBarOffset)
            Me.mTaskBarOffset2X = (.mTaskBarOffset2X)
            Me.mTaskBarOffsetHalf = (.mTaskBarOffsetHalf)
            Me.mTaskSelectionHeightInches = (.mTaskSelectionHeightInches)
            Me.mTaskSelectionHeightHalfInches = (.mTaskSelectionHeightHalfInches)
            Me.mTaskSelectionHeightPixels = (.mTaskSelectionHeightPixels)
            Me.mTaskSelectionHeightHalfPixels = (.mTaskSelectionHeightHalfPixels)
            Me.mTaskFillEndHandle = (.mTaskFillEndHandle)
            Me.mBandSummaryBarLineStyle = .mBandSummaryBarLineStyle.Clone
            Me.mBandSummaryBarEndLineStyle = .mBandSummaryBarEndLineStyle.Clone
            Me.mBandSummaryBarToParentLineStyle = .mBandSummaryBarToParentLineStyle.Clone
            ' As in SetPropertySettingsEqual, this setter turns mChangesNotSaved on, and the
            ' assignment a few lines later turns it off again.
            Me.BandSummaryBarEndHeightInches = (.mBandSummaryBarEndHeightInches)
            Me.mMileStoneDefault = (.mMileStoneDefault.Clone)
            Me.mChartShowNotes = (.mChartShowNotes)
            Me.mPrintNotes = (.mPrintNotes)
            Me.mNotesDefaultChart = (.mNotesDefaultChart.Clone)
            Me.mNotesDefaultChartRTF = (.mNotesDefaultChartRTF.Clone)
            Me.mNotesDefaultBand = (.mNotesDefaultBand.Clone)
            Me.mNotesDefaultTask = (.mNotesDefaultTask.Clone)
            Me.mTaskNameDefault = (.mTaskNameDefault.Clone)
            Me.mMileStoneNameDefault = (.mMileStoneNameDefault.Clone)
            Me.mBandNameDefault = (.mBandNameDefault.Clone)
            Me.mNotesDefaultMarkerLine = (.mNotesDefaultMarkerLine.Clone)
            Me.mNotesDefaultResource = (.mNotesDefaultResource.Clone)
            Me.mMarkerLineDefault = (.mMarkerLineDefault)
            Me.mUnitsRelationshipTime = (.mUnitsRelationshipTime)
            Me.mUnitsDurationTime = (.mUnitsDurationTime)
            Me.mChangesNotSaved = False

            ' Every source pen and brush must exist, since each one is cloned. A Nothing pen
            ' throws here, and this method has no Try to catch it.
            Me.mPenTaskNoWorkSpan = CType(.mPenTaskNoWorkSpan.Clone, Pen)
            Me.mPenTaskNormal = CType(.mPenTaskNormal.Clone, Pen)
            Me.mPenTaskSelected = CType(.mPenTaskSelected.Clone, Pen)
            Me.mPenTaskShadow = CType(.mPenTaskShadow.Clone, Pen)
            Me.mPenTaskPredecessor = CType(.mPenTaskPredecessor.Clone, Pen)
            Me.mPenTaskSuccessor = CType(.mPenTaskSuccessor.Clone, Pen)


            Me.mPenMileStoneBorder = CType(.mPenMileStoneBorder.Clone, Pen)
            Me.mBrushMileStoneFill = CType(.mBrushMileStoneFill.Clone, SolidBrush)

            Me.mPenBandSelected = CType(.mPenBandSelected.Clone, Pen)
            Me.mPenBandActive = CType(.mPenBandActive.Clone, Pen)
            Me.mPenBandSummary = CType(.mPenBandSummary.Clone, Pen)
            Me.mPenFrozen = CType(.mPenFrozen.Clone, Pen)
            Me.mBrushFrozen = CType(.mBrushFrozen.Clone, SolidBrush)

            Me.mPenProgress = CType(.mPenProgress.Clone, Pen)
            Me.mPenHatchProgress = CType(.mPenHatchProgress.Clone, Pen)
            Me.mBrushHatchProgress = CType(.mBrushHatchProgress.Clone, HatchBrush)
            Me.mBrushTaskComplete = CType(.mBrushTaskComplete.Clone, SolidBrush)
            Me.mBrushTaskNormal = CType(.mBrushTaskNormal.Clone, SolidBrush)
            Me.mBrushTaskSelected = CType(.mBrushTaskSelected.Clone, SolidBrush)
            Me.mBrushTaskImpacted = CType(.mBrushTaskImpacted.Clone, SolidBrush)
            Me.mBrushTaskNoPreds = CType(.mBrushTaskNoPreds.Clone, SolidBrush)
            Me.mBrushTaskCritical = CType(.mBrushTaskCritical.Clone, SolidBrush)
            Me.mBrushTaskNoWorkSpan = CType(.mBrushTaskNoWorkSpan.Clone, SolidBrush)
            Me.mBrushTaskText = CType(.mBrushTaskText.Clone, SolidBrush)
            Me.mFormatTaskText = CType(Me.mFormatTaskText.Clone, StringFormat)
            Me.mBrushTaskTextBox = CType(.mBrushTaskTextBox.Clone, SolidBrush)
            Me.mPenTaskTextBox = CType(.mPenTaskTextBox.Clone, Pen)

        End With

    End Sub

    ''' <summary>
    ''' Reattaches a loaded set to pProject and rebuilds its drawing objects. The stored per-set
    ''' resolution is replaced with the shared one. The shadow pen is then made anew from the
    ''' project's PropertiesChart shadow color at the task-bar pixel width, replacing whatever
    ''' UpdatePensAndBrushes left in it. pProject must not be Nothing, as its PropertiesChart is
    ''' read directly.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, _
                                         ByVal pRows As colChartRows, _
                                         ByVal pBands As colBands, _
                                         ByVal pTasks As colTasks, _
                                         ByVal pcolProperties As colProperties)

        Me.mProject = pProject
        Me.mXDisplayPixelsPerInch = sPixelsXPerInch
        Me.mYDisplayPixelsPerInch = sPixelsYPerInch

        ' Pens are refreshed before the shadow pen is replaced, because the update may take the
        ' full create path, which builds its own shadow pen; the replacement below then wins.
        Me.UpdatePensAndBrushes()
        Me.mPenTaskShadow = New Pen(pProject.PropertiesChart.ShadowTaskColor, _
                                    Me.mTaskBarLineStyle.LineWidthPixels)
        Me.UpdateTaskProperties(sPixelsXPerInch)
        Return
    End Sub
    ''' <summary>
    ''' Performs the same steps as ResetCollectionsAfterLoad, but the set is tied to the master
    ''' project itself. The shadow pen is taken from the master's Properties, so both sets hold the
    ''' very same Pen object, and recoloring it on one shows on the other.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, _
                                         ByVal pRows As colChartRows, _
                                         ByVal pBands As colBands, _
                                         ByVal pTasks As colTasks, _
                                         ByVal pcolProperties As colProperties)

        Me.mProject = pMasterProject
        Me.mXDisplayPixelsPerInch = sPixelsXPerInch
        Me.mYDisplayPixelsPerInch = sPixelsYPerInch

        Me.UpdatePensAndBrushes()
        Me.mPenTaskShadow = pMasterProject.Properties.PenTaskShadow
        Me.UpdateTaskProperties(sPixelsXPerInch)
        Return
    End Sub
    ''' <summary>
    ''' Turns the calendar reference read by Load back into an object, which can only happen once
    ''' the project's calendars exist. When the stored GUID is empty, the numeric ID picks the
    ''' calendar offset by one, so ID 0 selects item 1. A GUID that matches no calendar falls back
    ''' to the project's first calendar. pProject.ProjSpan must be set.
    ''' </summary>
    Public Sub ResetCalendarsAfterLoad(ByVal pProject As cDalreliaProject, _
                                       ByVal pRows As colChartRows, _
                                       ByVal pBands As colBands, _
                                       ByVal pTasks As colTasks, _
                                       ByVal pcolProperties As colProperties)

        If Me.mClassCalendarGUID = Guid.Empty Then
            Me.mClassCalendar = pProject.ProjSpan.Calendars(CInt(Me.mClassCalendarID + 1))
        Else
            Me.mClassCalendar = pProject.ProjSpan.Calendars.ItemGUIDof(Me.mClassCalendarGUID)
            If Me.mClassCalendar Is Nothing Then
                Me.mClassCalendar = pProject.ProjSpan.Calendars.FirstCalendar
            End If
        End If
        Return

    End Sub


    ''' <summary>
    ''' Writes this set as one record: a leading record-type byte, the version, every persisted
    ''' field in a fixed order and width, and finally a four-byte end code. Load reads the same
    ''' fields in the same order, so a field added, removed or retyped here must change there at the
    ''' same position, or every later field is misread. Widths follow the field types: mID is a Long
    ''' of 8 bytes, mImportFileType an Integer of 4, and each Single offset 4.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Dim myBW As BinaryWriter

        Try 'to save properties
            myBW = pBF
            With myBW
                .Write(CByte(eRecordType.recProperties))
                ' The version is written right after the type byte, which is where Load expects it
                ' for files from build 132 on.
                SaveVersionNumber(pBF, Nothing)
                SaveString(pBF, Me.mName)

                .Write(Me.mID)
                .Write(Me.mClonedFromID)
                .Write(Me.mGUID.ToByteArray)
                .Write(Me.mClonedFromGuid.ToByteArray)

                ' Only the class calendar's GUID is stored. The calendar must be assigned here,
                ' and Load keeps the GUID until ResetCalendarsAfterLoad turns it back into an
                ' object.
                .Write(Me.mClassCalendar.gID.ToByteArray)
                .Write(Me.mDisplayActivities)
                .Write(CInt(Me.mLastDisplayedPropertyPage))
                SaveString(pBF, Me.mProjectName)

                .Write(Me.mDalreliaTasks)
                .Write(Me.mImportFileType)
                SaveString(pBF, Me.mProjectFileType)
                .Write(Me.mForceNewRowOnConnectedTaskNoRelation)

                'save the custom color information
                SaveIntegerArray(pBF, Me.mCustomColors)

                .Write(Me.mWorkHoursPerDay)
                .Write(Me.mWorkHoursPerWeek)

                ' The chart colors write their own nested record at this point, and Load reads it
                ' back with cColorChart.Load at the same position.
                Me.mChartColor.Save(pBF)

                ' Enums are written as their Int32 values, and Load casts them back, so
                ' renumbering an enum changes how existing files load.
                .Write(CInt(Me.mTaskBarStyle))

                .Write(Me.mTaskLineWidthInches)
                SaveLineStyle(pBF, Me.mTaskBarLineStyle)
                .Write(Me.mTaskLineEndRadiusInches)
                .Write(Me.mTaskLineEndRadiusPixels)

                SaveLineStyle(pBF, Me.mTaskBarProgressLineStyle)
                .Write(Me.mDisplayTaskProgressAsHatchStyle)
                .Write(Me.mTaskProgressOffsetInches)
                .Write(Me.mTaskProgressOffsetPixels)
                .Write(Me.mTaskLineHeightPixels)
                .Write(Me.mTaskLineHeightInches)
                .Write(Me.mTaskRectangleHeightInches)
                .Write(Me.mSummaryLineEndRadiusInches)
                .Write(Me.mSummaryLineEndRadiusPixels)
                .Write(Me.mTaskBarOffset)
                .Write(Me.mTaskBarOffset2X)
                .Write(Me.mTaskBarOffsetHalf)
                .Write(Me.mTaskSelectionHeightInches)
                .Write(Me.mTaskSelectionHeightHalfInches)
                .Write(Me.mTaskSelectionHeightPixels)
                .Write(Me.mTaskSelectionHeightHalfPixels)

                SaveLineStyle(pBF, Me.mBandSummaryBarLineStyle)
                SaveLineStyle(pBF, Me.mBandSummaryBarEndLineStyle)
                SaveLineStyle(pBF, Me.mBandSummaryBarToParentLineStyle)
                .Write(Me.mBandSummaryBarEndHeightInches)

                ' The milestone default writes a nested record that Load reads with
                ' cPropertiesMileStone.Load; its return value is not checked here.
                Me.mMileStoneDefault.Save(pBF)

                .Write(Me.mChartShowNotes)
                .Write(Me.mPrintNotes)

                ' The eight text-box defaults are written in a fixed order that Load mirrors. The
                ' resource default comes after the marker line, not with the others.
                Me.mNotesDefaultChart.Save(pBF)
                Me.mNotesDefaultChartRTF.Save(pBF)
                Me.mNotesDefaultBand.Save(pBF)
                Me.mNotesDefaultTask.Save(pBF)

                Me.mTaskNameDefault.Save(pBF)
                Me.mMileStoneNameDefault.Save(pBF)
                Me.mBandNameDefault.Save(pBF)
                Me.mNotesDefaultMarkerLine.Save(pBF)

                ' Only the marker line's result is checked. A failure returns False before the
                ' resource default, the unit fields and the end code are written.
                If Me.mMarkerLineDefault.Save(pBF) = False Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Properties - Invalid mMarkerLineDefault Record")
                    Save = False
                    Exit Function
                End If
                Me.mNotesDefaultResource.Save(pBF)

                ' Both unit fields are Integers and take 4 bytes each, matching Load's ReadInt32
                ' calls.
                .Write(Me.mUnitsRelationshipTime)
                .Write(Me.mUnitsDurationTime)
                .Write(Me.mTaskFillEndHandle)
                ' This Integer end code is always the last 4 bytes of a complete record.
                .Write(CInt(eEndRecordType.recProperties))
            End With

            Return True

        Catch ex As Exception
            ' Any write error shows a critical message box and returns False; whatever bytes were
            ' written before the error stay in the stream.
            MsgBox("Error Saving Class Properties:" & vbCrLf _
                 & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads one record written by Save, in the same order and widths. The record carries its own
    ''' version (from build 132 on), and the 1001 end marker is read only when that version is
    ''' build 126 or later. The class calendar is kept as mClassCalendarGUID until
    ''' ResetCalendarsAfterLoad. Returns False on a wrong leading byte, a failed sub-record, a
    ''' wrong end marker or any read error; fields read before the failure stay overwritten.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim myBR As BinaryReader
        Dim myByte As Byte

        Try
            myBR = pBF
            With myBR
                myByte = .ReadByte
                ' A wrong leading byte returns False before any field of this set is changed.
                If myByte <> eRecordType.recProperties Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Properties - Invalid Record")
                    Return False
                End If
                ' This chooses where the version comes from. With no project or no load-file
                ' version, the record's own version is read. From build 132 on, the record also
                ' carries one. Older records have none, so the project's file version is used and
                ' nothing is read. Example: a build-130 file reads no version here, and because
                ' 130 is at least 126, the end code is still checked below.
                If pProject Is Nothing OrElse pProject.sLoadFileVersion Is Nothing Then
                    Me.mDalreliaVersionNumber = LoadVersionNumber(pBF)
                ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                    Me.mDalreliaVersionNumber = LoadVersionNumber(pBF)
                Else
                    Me.mDalreliaVersionNumber = pProject.sLoadFileVersion
                End If
                CheckForVersionPriorTo030210005(Me.mDalreliaVersionNumber)
                ' A Nothing project leaves the current mProject in place.
                If pProject IsNot Nothing Then Me.mProject = pProject

                Me.mName = LoadString(pBF)

                Me.mID = .ReadInt64
                Me.mClonedFromID = .ReadInt64
                ' Each Guid is rebuilt from exactly 16 bytes, the length ToByteArray produces in
                ' Save.
                Me.mGUID = New Guid(.ReadBytes(16))
                Me.mClonedFromGuid = New Guid(.ReadBytes(16))

                Me.mClassCalendarGUID = New Guid(.ReadBytes(16))
                Me.mDisplayActivities = .ReadBoolean
                Me.mLastDisplayedPropertyPage = CType(.ReadInt32, DalreliaGeneral.ePropertyPage)
                Me.mProjectName = LoadString(pBF)

                Me.mDalreliaTasks = .ReadBoolean
                Me.mImportFileType = .ReadInt32
                Me.mProjectFileType = LoadString(pBF)
                Me.mForceNewRowOnConnectedTaskNoRelation = .ReadBoolean

                Me.mCustomColors = LoadIntegerArray(pBF)

                Me.mWorkHoursPerDay = .ReadDouble
                Me.mWorkHoursPerWeek = .ReadDouble

                ' Sub-records are read into fresh objects, so a failure here has already replaced
                ' the previous chart colors.
                Me.mChartColor = New cColorChart
                If Not Me.mChartColor.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Properties - Invalid mChartColor Record")
                    Return False
                End If

                Me.mTaskBarStyle = CType(.ReadInt32, DalreliaGeneral.eTaskBarStyle)

                Me.mTaskLineWidthInches = .ReadSingle
                ' The line styles are read through LoadLineStyle with the same project, in the
                ' same order Save wrote them with SaveLineStyle.
                Me.mTaskBarLineStyle = LoadLineStyle(pProject, pBF)
                Me.mTaskLineEndRadiusInches = .ReadSingle
                Me.mTaskLineEndRadiusPixels = .ReadSingle

                Me.mTaskBarProgressLineStyle = LoadLineStyle(pProject, pBF)
                Me.mDisplayTaskProgressAsHatchStyle = .ReadBoolean
                Me.mTaskProgressOffsetInches = .ReadSingle
                Me.mTaskProgressOffsetPixels = .ReadInt32
                ' Pixel height before inch height, as Save writes them.
                Me.mTaskLineHeightPixels = .ReadSingle
                Me.mTaskLineHeightInches = .ReadSingle
                Me.mTaskRectangleHeightInches = .ReadSingle
                Me.mSummaryLineEndRadiusInches = .ReadSingle
                Me.mSummaryLineEndRadiusPixels = .ReadSingle
                Me.mTaskBarOffset = .ReadSingle
                Me.mTaskBarOffset2X = .ReadSingle
                Me.mTaskBarOffsetHalf = .ReadSingle
                Me.mTaskSelectionHeightInches = .ReadSingle
                Me.mTaskSelectionHeightHalfInches = .ReadSingle
                Me.mTaskSelectionHeightPixels = .ReadSingle
                Me.mTaskSelectionHeightHalfPixels = .ReadSingle

                Me.mBandSummaryBarLineStyle = LoadLineStyle(pProject, pBF)
                Me.mBandSummaryBarEndLineStyle = LoadLineStyle(pProject, pBF)
                Me.mBandSummaryBarToParentLineStyle = LoadLineStyle(pProject, pBF)
                Me.mBandSummaryBarEndHeightInches = .ReadSingle

                ' The milestone default is created empty and then filled by its own Load, which
                ' must consume exactly the bytes its Save wrote.
                Me.mMileStoneDefault = New cPropertiesMileStone()
                If Not Me.mMileStoneDefault.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Properties - Invalid mMileStoneDefault Record")
                    Return False
                End If

                Me.mChartShowNotes = .ReadBoolean
                Me.mPrintNotes = .ReadBoolean

                Me.mNotesDefaultChart = LoadNoteDefault(pProject, pBF)
                Me.mNotesDefaultChartRTF = LoadNoteDefault(pProject, pBF)
                Me.mNotesDefaultBand = LoadNoteDefault(pProject, pBF)
                Me.mNotesDefaultTask = LoadNoteDefault(pProject, pBF)

                Me.mTaskNameDefault = LoadNoteDefault(pProject, pBF)
                Me.mMileStoneNameDefault = LoadNoteDefault(pProject, pBF)
                Me.mBandNameDefault = LoadNoteDefault(pProject, pBF)
                Me.mNotesDefaultMarkerLine = LoadNoteDefault(pProject, pBF)
                ' A Nothing from any of the eight reads fails the record. The check comes after
                ' all eight, so a failed read is followed by further reads from wherever the
                ' stream stopped.
                If Me.mNotesDefaultChart Is Nothing Or Me.mNotesDefaultChartRTF Is Nothing _
                   Or Me.mNotesDefaultBand Is Nothing Or Me.mNotesDefaultTask Is Nothing _
                   Or Me.mTaskNameDefault Is Nothing Or Me.mMileStoneNameDefault Is Nothing _
                   Or Me.mBandNameDefault Is Nothing Or Me.mNotesDefaultMarkerLine Is Nothing Then
                    Return False
                End If

                Me.mMarkerLineDefault = New cPropertiesMarkerLine()
                If Me.mMarkerLineDefault.Load(pProject, pBF) = False Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Properties - Invalid mMarkerLineDefault Record")
                    Return False
                End If
                ' The resource default is read after the marker line record, matching the order
                ' Save wrote them in.
                Me.mNotesDefaultResource = LoadNoteDefault(pProject, pBF)
                If Me.mNotesDefaultResource Is Nothing Then Return False

                Me.mUnitsRelationshipTime = .ReadInt32
                Me.mUnitsDurationTime = .ReadInt32
                Me.mTaskFillEndHandle = .ReadBoolean
                ' Builds before 126 wrote no end code, so it is read only from 126 on. A mismatch
                ' shows a message box, unlike the other failures here, which only log.
                If Me.mDalreliaVersionNumber.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recProperties Then
                        MsgBox("Error Reading Class Properties Record")
                        Return False
                    End If
                End If
            End With

            Return True

        Catch ex As Exception
            ' Any read error, such as BinaryReader running past the end of the stream, lands here
            ' and is only logged.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cProperties - " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads one note-default record for Load. Returns Nothing when the record is not valid.
    ''' </summary>
    Private Shared Function LoadNoteDefault(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As cPropertiesTextBox
        Dim myNoteDefault As New cPropertiesTextBox()
        ' A failed sub-record load discards the partly filled text box and hands Nothing to Load,
        ' which turns that into a False result.
        If myNoteDefault.Load(pProject, pBF) Then Return myNoteDefault
        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Properties - Invalid Note Default Record")
        Return Nothing
    End Function

    ''' <summary>
    ''' Routine to save the class properties as part of the general
    '''  Project Properties
    ''' </summary>
    ''' <returns>Name of the saved file; empty string on error</returns>
    ''' <remarks></remarks>
    Public Function SaveToFile(Optional ByVal pFileName As String = "") As String
        Dim myFileName As String
        Dim myDir As String
        Dim myFilestream As FileStream = Nothing
        Dim myBinaryWriter As BinaryWriter

        Try

            ' With no file name, the default goes to the user's Documents folder under the
            ' directory named in My.Settings; CheckFilePathCheckError is called on that directory
            ' first. The file is named DefaultProperties.cpf, the same path LoadFromFile tries
            ' first.
            If pFileName = "" Then
                myDir = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                CheckFilePathCheckError(myDir)
                myFileName = myDir & "\DefaultProperties.cpf"
            Else
                myFileName = pFileName
            End If


            ' File.Create truncates an existing file, so a failed Save below leaves a partial
            ' record where the previous default file was.
            myFilestream = File.Create(myFileName) 'Method is quicker than filestream
            myBinaryWriter = New BinaryWriter(myFilestream)
            ' On a False from Save the stream is closed and an empty string returned, the same
            ' result the Catch gives for exceptions.
            If Me.Save(myBinaryWriter) = False Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Properties - Invalid Record")
                myFilestream.Close()
                Return ""
            End If
            myFilestream.Close()

            Return myFileName

        Catch ex As Exception
            ' Path, create and write exceptions all end here, showing a critical message box; the
            ' stream is closed if it had been opened.
            Debug.Print("Unable to Save Properties to File: " & ex.Message)
            MsgBox("Unable to Save Properties to File:" & vbCrLf _
                        & ex.Message, MsgBoxStyle.Critical)
            If Not myFilestream Is Nothing Then
                myFilestream.Close()
            End If
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Routine to load a user preset default project properties file
    ''' </summary>
    ''' <param name="pFileName">Name of Properties File
    ''' if no name is supplied then program tries to open properties file
    ''' saved in the default directory As DefaultProperties.cpf</param>
    ''' <remarks></remarks>
    Public Sub LoadFromFile(ByVal pProject As cDalreliaProject, _
                            Optional ByVal pFileName As String = "")

        Dim myFileName As String
        Dim myAssembly As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        Dim myFilestream As FileStream = Nothing
        Dim myBinaryreader As BinaryReader

        Try

            ' With no file name, the Documents default is tried first, then the application's own
            ' directory. The second path is used even if that file does not exist either; the
            ' OpenRead below then throws into the first Catch.
            If pFileName = "" Then
                'No Filename given then try default path and name
                myFileName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & _
                             "\" & My.Settings.DalreliaProjectDefaultDirectory & "\DefaultProperties.cpf"
                If Not File.Exists(myFileName) Then
                    'No Default in the default directory
                    'Try looking at the Assembly Path
                    myAssembly = My.Application.Info
                    myFileName = myAssembly.DirectoryPath & "\DefaultProperties.cpf"
                End If
            Else
                myFileName = pFileName
                ' An explicit name that does not exist shows a message box, while a missing
                ' default is reported only through Debug.Print in the Catch.
                If Not File.Exists(myFileName) Then
                    MsgBox("File Not Found: " & vbCrLf & myFileName, MsgBoxStyle.Critical)
                    Exit Sub
                End If

            End If
            myFilestream = File.OpenRead(myFileName)

        Catch ex As Exception
            Debug.Print("cProperties:LoadFromFile-OpenRead: " & ex.Message)
            If Not myFilestream Is Nothing Then
                myFilestream.Close()
            End If
            Exit Sub
        End Try

        ' A second Try covers the read; its Debug.Print text differs from the open failure's, so
        ' the two cases can be told apart in debug output.
        myBinaryreader = New BinaryReader(myFilestream)

        Try

            ' A False from Load is only logged. Fields read before the failure keep their new
            ' values, and the caller is not told, since this method returns nothing.
            If Me.Load(pProject, myBinaryreader) = False Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Properties - Invalid Properties Record")

            End If

            myFilestream.Close()

        Catch ex As Exception
            Debug.Print("cProperties:LoadFromFile: " & ex.Message)
            If Not myFilestream Is Nothing Then
                myFilestream.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Recomputes the pixel copies of the task and band sizes from their inch values for resolution
    ''' pDpiX. Two steps go through setters that use the shared sPixelsXPerInch instead of pDpiX, so
    ''' the line and selection pixel heights follow the shared value. Worked at 96: an end radius of
    ''' 0.04 inch gives 3.84 pixels; a rectangle of 0.25 inch gives 24 pixels; the offset is
    ''' CInt(6.72) = 7, with a half of 3.5 and a double of 14; and a 0.1 inch band end gives 9.6
    ''' pixels, with a half of CLng(9.6) \ 2 = 10 \ 2 = 5.
    ''' </summary>
    Public Sub UpdateTaskProperties(ByVal pDpiX As Single)
        Try

            With Me
                .mTaskLineEndRadiusPixels = .mTaskLineEndRadiusInches * pDpiX
                ' Reassigning the property to its own field runs the setter for its side effects:
                ' the pixel height is refreshed and mChangesNotSaved becomes True.
                .TaskLineHeightInches = .mTaskLineHeightInches
                .mTaskRectangleHeightPixels = .mTaskRectangleHeightInches * pDpiX
                ' Reads the field, not the property, because the getter would return the rectangle
                ' height under the Rectangle style. The setter clamps to 0.04 to 2 inches, so a
                ' stored 3 becomes 2.
                .TaskSelectionHeightInches = .mTaskSelectionHeightInches
                ' Set directly, without the TaskBarOffset setter, so an odd count stays odd here:
                ' 7 at 96 DPI, where the constructor's setter path stored 8.
                .mTaskBarOffset = CInt(0.07 * pDpiX)
                .mTaskBarOffsetHalf = .mTaskBarOffset / 2.0!
                .mTaskBarOffset2X = .mTaskBarOffset * 2.0!
                .mBandSummaryBarEndHeightPixels = .mBandSummaryBarEndHeightInches * pDpiX
                ' Integer division on the rounded pixel height. The BandSummaryBarEndHeightInches
                ' setter halves the exact value instead, so 9.6 pixels gives 5 here and 4.8 there.
                .mBandSummaryBarEndHeightHalfPixels = CLng(.mBandSummaryBarEndHeightPixels) \ 2
            End With
        Catch ex As Exception
            Debug.Print("Error cProperties.UpdateTaskProperties - {0}", ex.Message)
        End Try
    End Sub

    Public Property TaskProgressOffsetInches() As Single
        Get
            TaskProgressOffsetInches = Me.mTaskProgressOffsetInches
        End Get
        Set(ByVal value As Single)
            Me.mTaskProgressOffsetInches = value
            ' The pixel copy uses the vertical factor sPixelsYPerInch with CInt rounding: 0.05
            ' inch at 96 gives CInt(4.8) = 5. UpdatePensAndBrushes assigns this property to itself
            ' to refresh that pixel value.
            Me.mTaskProgressOffsetPixels = CInt(value * sPixelsYPerInch)
        End Set
    End Property

    Public ReadOnly Property TaskProgressOffsetPixels() As Integer
        Get
            Return Me.mTaskProgressOffsetPixels
        End Get
    End Property

    Public Property DisplayTaskProgressAsHatchStyle() As Boolean
        Get
            DisplayTaskProgressAsHatchStyle = Me.mDisplayTaskProgressAsHatchStyle
        End Get
        Set(ByVal value As Boolean)
            Me.mDisplayTaskProgressAsHatchStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new cPropertiesCalendar from this set's t-prefixed calendar fields and its chart
    ''' colors. The no-work days are passed only when present, so otherwise the new object keeps
    ''' whatever it was constructed with. The fonts are passed as references and may be Nothing,
    ''' which they are after ZeroOutPropertiesMovedToPropertiesCalendar has run.
    ''' </summary>
    Public Function PropertiesCalendar() As cPropertiesCalendar
        Dim myPropertiesCalendar As New cPropertiesCalendar
        With myPropertiesCalendar
            If Not Me.tCalendarDefaultNoWorkDays Is Nothing Then
                .CalendarDefaultNoWorkDays = Me.tCalendarDefaultNoWorkDays
            End If

            ' The chart color object writes its calendar colors into the new object itself, so
            ' which colors travel is decided by cColorChart, not here.
            Me.mChartColor.SetColorsForPropertiesCalendar(myPropertiesCalendar)
            .CalendarTextSecondFont = Me.tChartCalendarTextSecondFont
            .CalendarTextMinuteFont = Me.tChartCalendarTextMinuteFont
            .CalendarTextHourFont = Me.tChartCalendarTextHourFont
            .CalendarTextDayFont = Me.tChartCalendarTextDayFont
            .CalendarTextWeekFont = Me.tChartCalendarTextWeekFont
            .CalendarTextMonthFont = Me.tChartCalendarTextMonthFont
            .CalendarTextQuarterFont = Me.tChartCalendarTextQuarterFont
            .CalendarTextYearFont = Me.tChartCalendarTextYearFont

        End With
        Return myPropertiesCalendar
    End Function

    ''' <summary>
    ''' Builds a new cPropertiesChart from the t-prefixed chart, link, grid-line and print fields
    ''' and from this set's chart colors. It also changes shared state: a zero chamfer on the link
    ''' default is set to 0.05 inch and enabled on the existing tLinkDefault, which the new object
    ''' already references, and the project's RowHeightInches is overwritten. The five day-to-year
    ''' line styles must be set, since each one is cloned, and mProject must be attached.
    ''' </summary>
    Public Function PropertiesChart() As cPropertiesChart
        Dim myPropertiesChart As New cPropertiesChart
        With myPropertiesChart
            .LinkDefault = Me.tLinkDefault
            '-------------------------------------------------------
            If Not Me.tLinkDefault Is Nothing Then
                If Me.tLinkDefault.LinkLineChamferSizeInches = 0 Then
                    Me.tLinkDefault.LinkLineChamferSizeInches = 0.05!
                    Me.tLinkDefault.LinkLineChamferEnable = True
                End If
            End If
            '-------------------------------------------------------
            Me.mChartColor.SetColorsForPropertiesChart(myPropertiesChart)
            .ChartRowNumbers = Me.tChartShowRowNumbers
            .DisplayBandNamesOnRows = Me.tChartShowBandNamesOnRows
            .ChartRowBackGroundStrips = Me.tChartShowRowBackgroundStripes
            .DisplayBandSummaryBars = Me.tChartShowBandSummaryBars
            '----------------------------------------------------------
            .ChartCalendarHeightInches = Me.tChartCalendarHeightInches
            '----------------------------------------------------------
            .NoWorkVertHatch = Me.tDisplayNoWorkVerticalHatch
            .DisplayDayLines = Me.tDisplayDayLines
            .DisplayWeekLines = Me.tDisplayWeekLines
            .DisplayMonthLines = Me.tDisplayMonthLines
            .DisplayQuarterLines = Me.tDisplayQuarterLines
            .DisplayYearLines = Me.tDisplayYearLines
            .BandLineBackground = Me.tChartShowRowBandBackground
            .ChartShowLinksAll = Me.tChartShowLinksAll
            .ChartShowLinksExitingBand = Me.tChartShowLinksExitingBand
            .ChartShowLinksInBand = Me.tChartShowLinksInBand
            .ChartLinkFreeSlackThreshold = Me.tChartLinkFreeSlackThreshold
            ' The toolbars object is passed by reference, so the new chart properties and this set
            ' share it.
            .PropertiesToolBars = Me.tPropertiesToolBars
            '----------------------------------------------------------
            .OnTaskMoveKeepDurationHours = Me.tOnTaskMoveKeepDurationHours
            .OnTaskMoveKeepSpanDays = Me.tOnTaskMoveKeepSpanDays
            '----------------------------------------------------------
            Me.mProject.RowHeightInches = Me.tChartRowHeightInches
            .ChartDefaultBandsToAdd = Me.tChartDefaultBandsToAdd
            .ChartDefaultLinkLag = Me.tChartDefaultLinkLag
            .ChartDefaultLinkLagUnits = Me.tChartDefaultLinkLagUnits
            .ChartDefaultLinkType = Me.tChartDefaultLinkType
            .ChartDefaultRowsToAdd = Me.tChartDefaultRowsToAdd
            .ChartDefaultSubBandsToAdd = Me.tChartDefaultSubBandsToAdd
            .ChartDefaultTaskDuration = Me.tChartDefaultTaskDuration
            .ChartDefaultTaskDurationType = Me.tChartDefaultTaskDurationType
            .ChartDefaultTaskDurationUnits = Me.tChartDefaultTaskDurationUnits
            .ChartSnapsWorkdays = Me.tChartSnapsWorkdays
            .PrintChartRowBackGroundStrips = Me.tPrintChartRowBackGroundStrips
            .PrintCalendarAtTop = Me.tPrintCalendarLocationTop
            .PrintCalendarAtBottom = Me.tPrintCalendarLocationBottom
            .PrintCalendarOnRows = Me.tPrintCalendarLocationRows

            ' Each grid-line style is cloned, so later edits in the chart properties do not reach
            ' these fields; a Nothing style throws here.
            .DisplayDayLineStyle = Me.tDisplayDayLineStyle.Clone
            .DisplayWeekLineStyle = Me.tDisplayWeekLineStyle.Clone
            .DisplayMonthLineStyle = Me.tDisplayMonthLineStyle.Clone
            .DisplayQuarterLineStyle = Me.tDisplayQuarterLineStyle.Clone
            .DisplayYearLineStyle = Me.tDisplayYearLineStyle.Clone

            '------------ Print ---------------------------------------
            .PrintFitToPage = Me.tPrintFitToPage
            ' The orientation is narrowed to Short; a value outside the Short range throws
            ' OverflowException.
            .PrintPageOrientation = CShort(Me.tPrintPageOrientation)
            .PrintWithColor = Me.tPrintWithColor
            .PrintOnlyPagesWithTasks = Me.tPrintOnlyPagesWithTasks
            '---------------------------------------------------------------------------------------
            .PrintPageSettings = Me.tPrintPageSettings
            .PrintSettings = Me.tPrintSettings

        End With

        Return myPropertiesChart
    End Function

    ''' <summary>
    ''' Clears the chart-related t-prefixed fields and the matching values in mChartColor, so they
    ''' are written as Nothing. The display line styles are cleared here and again by
    ''' ZeroOutPropertiesMovedToPropertiesCalendar; OnSerializing calls both, this one first.
    ''' </summary>
    Public Sub ZeroOutPropertiesMovedToPropertiesChart()

        Me.mChartColor.ZeroOutPropertiesMovedToPropertiesChart()

        Me.tDisplaySecondLineStyle = Nothing
        Me.tDisplayMinuteLineStyle = Nothing
        Me.tDisplayHourLineStyle = Nothing
        Me.tDisplayDayLineStyle = Nothing
        Me.tDisplayWeekLineStyle = Nothing
        Me.tDisplayMonthLineStyle = Nothing
        Me.tDisplayQuarterLineStyle = Nothing
        Me.tDisplayYearLineStyle = Nothing
        Me.tPropertiesToolBars = Nothing
        Me.tLinkDefault = Nothing
        ' The print flags are value types, so they are reset to False and the orientation to 0
        ' instead of Nothing.
        Me.tPrintIncludeCollapsedBands = False


        Me.tPrintFitToPage = False
        Me.tPrintPageOrientation = 0
        Me.tPrintWithColor = False
        Me.tPrintOnlyPagesWithTasks = False
    End Sub
    ''' <summary>
    ''' Clears the calendar fonts and all eight display line styles, then has mChartColor clear its
    ''' calendar colors. After this, PropertiesCalendar passes Nothing fonts on.
    ''' </summary>
    Public Sub ZeroOutPropertiesMovedToPropertiesCalendar()

        '-----------------------------------------
        Me.tChartCalendarTextSecondFont = Nothing
        Me.tChartCalendarTextMinuteFont = Nothing
        Me.tChartCalendarTextHourFont = Nothing
        Me.tChartCalendarTextDayFont = Nothing
        Me.tChartCalendarTextWeekFont = Nothing
        Me.tChartCalendarTextMonthFont = Nothing
        Me.tChartCalendarTextQuarterFont = Nothing
        Me.tChartCalendarTextYearFont = Nothing
        Me.tDisplaySecondLineStyle = Nothing
        Me.tDisplayMinuteLineStyle = Nothing
        Me.tDisplayHourLineStyle = Nothing
        Me.tDisplayDayLineStyle = Nothing
        Me.tDisplayWeekLineStyle = Nothing
        Me.tDisplayMonthLineStyle = Nothing
        Me.tDisplayQuarterLineStyle = Nothing
        Me.tDisplayYearLineStyle = Nothing

        Me.mChartColor.ZeroOutPropertiesMovedToPropertiesCalendar()


    End Sub

#End Region 'Serialize ==============================================================================================
    ' I know that Version Number is Saved so why replicate it here
    Private mDalreliaVersionNumber As Version
    ''' <summary>
    ''' Holds the version read by Load, or the running application's version when
    ''' ResetSettingsAfterLoad adopts a set. Load's end-code check and the prior-version check both
    ''' read it.
    ''' </summary>
    Public Property DalreliaVersionNumber() As Version
        Get
            Return Me.mDalreliaVersionNumber
        End Get
        Set(ByVal value As Version)
            Me.mDalreliaVersionNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Makes a deep copy by running this object through BinaryFormatter in memory. Every
    ''' serializable field is duplicated, and the NonSerialized pens come back rebuilt by
    ''' OnDeserialized. Serializing triggers OnSerializing, which clears the t-prefixed fields on
    ''' this source object as well. The copy gets ID 0, a new GUID and this set's GUID as its
    ''' cloned-from GUID, and is then attached to pProject.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As cProperties
        Dim myFormatter As BinaryFormatter
        Dim myStream As New MemoryStream
        myFormatter = New BinaryFormatter
        myFormatter.Serialize(myStream, Me)
        ' The stream is rewound, so Deserialize reads from the first byte Serialize wrote.
        myStream.Position = 0
        Dim myClone As cProperties = CType(myFormatter.Deserialize(myStream), cProperties)
        With myClone
            .ID = 0
            ' The copy always records this set's GUID as its origin, whether or not this set was
            ' itself a clone, so the chain points to the immediate source only.
            If Me.mClonedFromGuid.ToString = Guid.Empty.ToString Then
                .mClonedFromGuid = Me.mGUID
            Else
                .mClonedFromGuid = Me.mGUID
            End If
            .gID = Guid.NewGuid()
        End With
        ' This replaces the CasProj that OnDeserialized put there, since the project is not part
        ' of the serialized copy.
        myClone.mProject = pProject
        Return myClone
    End Function

    ''' <summary>
    ''' The owning project. It is excluded from BinaryFormatter output, so it comes back Nothing and
    ''' is set again by OnDeserialized, Clone, Load, ResetSettingsAfterLoad and the
    ''' ResetCollectionsAfterLoad methods.
    ''' </summary>
    <NonSerialized()> _
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' Display number taken from the project's sTotalProperties counter; 1 gives the name Default.
    ''' Clone and ResetSettingsAfterLoad set it to 0.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Identity matched by colProperties.ItemGUIDof. Clone and OnDeserialized give a set a new one,
    ''' and the copy methods leave it alone.
    ''' </summary>
    Private mGUID As Guid
    Private mClonedFromID As Long
    Private mClonedFromGuid As Guid
    Private mName As String 'User Name of the Properties

    ''' <summary>
    ''' Set from CalZIndex when ClassCalendar is assigned. ResetCalendarsAfterLoad uses it to pick a
    ''' calendar only when the GUID below is empty.
    ''' </summary>
    Private mClassCalendarID As Long 'Be the class calendar to be used unless told otherwise
    Private mClassCalendar As cCalendar
    ''' <summary>
    ''' Filled by Load and consumed by ResetCalendarsAfterLoad. Save writes the live calendar's
    ''' GUID, not this field.
    ''' </summary>
    Private mClassCalendarGUID As Guid
    Private mDisplayActivities As Boolean
    Private mLastDisplayedPropertyPage As DalreliaGeneral.ePropertyPage 'Memorize the last tab shown between instances
    Private mProjectName As String 'Each project properties must be tied to a project
    Private mDalreliaTasks As Boolean

    Private mImportFileType As Integer '0 for Access; 1 for MSProject
    Private mProjectFileType As String 'String “mdb” Or “mpp” must match import file type
    Private mForceNewRowOnConnectedTaskNoRelation As Boolean 'create new Row if importing a task with Predecessor and no relationship

    'Keep a copy of chart custom colors variables
    Private mCustomColors() As Integer '16 different chart colors

    Private mRowsBetweenBandLines As Integer    'Number of rows between band summary line
    Private mWorkHoursPerDay As Double          'Added 04/19/2009
    Private mWorkHoursPerWeek As Double         'Added 04/19/2009

#Region "Region Chart Variables"
    ''' <summary>
    ''' Colors for this set, saved by Save as a nested record and shared by reference by both copy
    ''' methods.
    ''' </summary>
    Private mChartColor As cColorChart

    Private mChartMaintainPredecessorIntegrity As Boolean
    Private mChartMaintainSuccessorIntegrity As Boolean
    Private mDisplayLinksWithNoPredecessorColor As Boolean

    Private mDisplayPrintZones As Boolean
    ''' <summary>
    ''' Per-set resolution. OnDeserialized's UpdateTaskProperties uses it, and
    ''' ResetCollectionsAfterLoad replaces it with the shared value.
    ''' </summary>
    Private mXDisplayPixelsPerInch As Single 'Pixels Per Inch for Display, X direction
    Private mYDisplayPixelsPerInch As Single 'Pixels Per Inch for Display, Y direction

    Private mUnitsDisplay As Integer        'Setup to use enumeration eMeasurementUnits
    Private mUnitsPrint As Integer          'Setup to use enumeration eMeasurementUnits 

    Private mDisplayNoteMinWidthInches As Single 'Minimum width for a note's rectangle note box
    ''' <summary>
    ''' Written only by the DisplayNoteMinWidthPixels setter and the copy methods; that property's
    ''' getter computes from inches instead.
    ''' </summary>
    Private mDisplayNoteMinWidthPixels As Single     'In pixels to make display easier

    Private mChartCalendarHeightPixels As Single
    Private mChartAllowStartedTasksToBeMoved As Boolean 'defaults to true

    Private mTaskLineHeightInches As Single           'TaskBarHeightInches    'Inches only possibility
    Private mTaskLineHeightPixels As Single         'TaskBarHeightPixels
    Private mTaskBarStyle As DalreliaGeneral.eTaskBarStyle          'TBS_MILESTONE
    Private mTaskRectangleHeightInches As Single     'for Rectangle Style Tasks
    Private mTaskRectangleHeightPixels As Single     'TaskRectangleHeightPixels
    Private mTaskLineWidthInches As Single          'TaskBarWidthInches
    ''' <summary>
    ''' Holds both the inch and pixel width of the task bar plus its pen. The normal task pen is
    ''' cloned from it, and the selected, predecessor, successor, shadow and no-work pens take its
    ''' pixel width.
    ''' </summary>
    Private mTaskBarLineStyle As cLineStyle
    Private mTaskLineEndRadiusInches As Single       'TaskRadiusInches       'EndRadiusInches
    Private mTaskLineEndRadiusPixels As Single       'TaskRadiusPixels
    Private mTaskLineProgressWidthInches As Single  'TaskProgressWidthInches
    Private mTaskBarProgressLineStyle As cLineStyle 'TaskProgressWidthPixels
    Private mDisplayTaskProgressAsHatchStyle As Boolean 'True if task progress is displayed using hatch style false if task progress is displayed as a thin line inside the bar
    Private mTaskProgressOffsetInches As Single
    Private mTaskProgressOffsetPixels As Integer

    Private mSummaryLineEndRadiusInches As Single    'the band summary bar end radius
    Private mSummaryLineEndRadiusPixels As Single    'SummaryLineEndRadiusPixels
    Private mTaskBarOffset As Single                'Will be pixels even though could be Inch or mm
    Private mTaskBarOffset2X As Single              'Double the TaskBarOffset
    Private mTaskBarOffsetHalf As Single            'TaskBarOffset/2
    Private mTaskSelectionHeightInches As Single     'Selection Inches
    Private mTaskSelectionHeightHalfInches As Single 'Selection Height Inches / 2
    Private mTaskSelectionHeightPixels As Single     'Width Pixels
    Private mTaskSelectionHeightHalfPixels As Single 'Width / 2
    Private mTaskFillEndHandle As Boolean           'True = To fill the task end handles

    ''' <summary>
    ''' The inch value is persisted. The pixel and half values are recomputed by the property setter
    ''' and by UpdateTaskProperties, which round the half differently.
    ''' </summary>
    Private mBandSummaryBarEndHeightInches As Single     'band summary bar end height in Inches
    Private mBandSummaryBarEndHeightPixels As Single     'band summary bar end height in Pixels
    Private mBandSummaryBarEndHeightHalfPixels As Single 'Half the band summary bar end height

#Region "Region Line Styles"
    ''' <summary>
    ''' The three band-summary styles are persisted through SaveLineStyle and are cloned into the
    ''' selected, active, summary, end and to-parent band pens.
    ''' </summary>
    Private mBandSummaryBarLineStyle As cLineStyle
    Private mBandSummaryBarEndLineStyle As cLineStyle
    Private mBandSummaryBarToParentLineStyle As cLineStyle

#End Region ' Line Styles

    'Note setup
    Private mMileStoneDefault As cPropertiesMileStone
    ''' <summary>
    ''' The link default handed to cPropertiesChart, which may default its chamfer; it is cleared
    ''' before serializing.
    ''' </summary>
    Private tLinkDefault As cPropertiesRelationship
    Private mChartShowNotes As Boolean
    Private mPrintNotes As Boolean 'True To print all notes
    ''' <summary>
    ''' Text-box defaults for each note and name type. Save and Load handle the eight before the
    ''' marker line, then the resource one after it, in this order.
    ''' </summary>
    Private mNotesDefaultChart As cPropertiesTextBox
    Private mNotesDefaultChartRTF As cPropertiesTextBox
    Private mNotesDefaultBand As cPropertiesTextBox
    Private mNotesDefaultTask As cPropertiesTextBox
    Private mTaskNameDefault As cPropertiesTextBox
    Private mMileStoneNameDefault As cPropertiesTextBox
    Private mBandNameDefault As cPropertiesTextBox
    Private mNotesDefaultMarkerLine As cPropertiesTextBox
    Private mNotesDefaultResource As cPropertiesTextBox
    ''' <summary>
    ''' Its Save result is the one sub-record result Save checks before continuing.
    ''' </summary>
    Private mMarkerLineDefault As cPropertiesMarkerLine

    'Time units for  Print , Display, Import, and Durations
    Private mUnitsRelationshipTime As Integer          'Variable type int32  assigned by eUnits or eTimeConversion these two named the same
    Private mUnitsDurationTime As Integer   'Variable type int32  assigned by eUnits or eTimeConversion these two named the same

#End Region 'Chart Variables ========================================================================================

#Region "Region Variables Moved to Properties Chart"
    ''' <summary>
    ''' The t-prefixed fields from here on are read by PropertiesChart and PropertiesCalendar, are
    ''' partly set by the constructors, and are partly cleared by the ZeroOut methods before
    ''' serializing.
    ''' </summary>
    Private tPrintStartDay As cCalendarDay
    Private tPrintStartDate As DateTime
    Private tPrintEndDay As cCalendarDay
    Private tPrintEndDate As DateTime
    Private tCalendarDefaultNoWorkDays As colNoWorkDays
    Private tMileStoneBorderWidthInches As Single
    Private tMileStoneBorderWidthPixels As Single
    Private tPropertiesToolBars As cPropertiesToolBars
    Private tChartShowBandSummaryBars As Boolean
    Private tChartLinkFreeSlackThreshold As Int32 'Must be an int32 in order to accept 5 million days
    Private tChartShowLinksAll As Boolean        'These four chart variables must work together
    Private tChartShowLinksInBand As Boolean    ' if tChartShowLinksAll = True then tChartShowLinksInBand = False Else
    Private tChartShowLinksExitingBand As Boolean
    Private tChartShowRowNumbers As Boolean
    Private tChartShowBandNamesOnRows As Boolean
    Private tDisplaySecondLines As Boolean
    Private tDisplayMinuteLines As Boolean
    Private tDisplayHourLines As Boolean
    Private tDisplayDayLines As Boolean
    Private tDisplayWeekLines As Boolean
    Private tDisplayMonthLines As Boolean
    Private tDisplayQuarterLines As Boolean
    Private tDisplayYearLines As Boolean
    Private tDisplaySecondLineStyle As cLineStyle
    Private tDisplayMinuteLineStyle As cLineStyle
    Private tDisplayHourLineStyle As cLineStyle
    Private tDisplayDayLineStyle As cLineStyle
    Private tDisplayWeekLineStyle As cLineStyle
    Private tDisplayMonthLineStyle As cLineStyle
    Private tDisplayQuarterLineStyle As cLineStyle
    Private tDisplayYearLineStyle As cLineStyle

    Private tDisplayNoWorkVerticalHatch As Boolean
    Private tChartShowRowBackgroundStripes As Boolean
    Private tChartShowRowBandBackground As Boolean
    Private tChartRowHeightInches As Single
    Private tChartCalendarHeightInches As Single

    Private tOnTaskMoveKeepDurationHours As Boolean
    Private tOnTaskMoveKeepSpanDays As Boolean
    Private tChartSnapsWorkdays As Boolean
    Private tChartDefaultBandsToAdd As Int32
    Private tChartDefaultSubBandsToAdd As Int32
    Private tChartDefaultRowsToAdd As Int32
    Private tChartDefaultTaskDurationUnits As DalreliaGeneral.eUnitsTime
    Private tChartDefaultTaskDuration As cDimensionTime
    Private tChartDefaultTaskDurationType As DalreliaGeneral.eDurationType
    Private tChartDefaultLinkLagUnits As DalreliaGeneral.eUnitsTime
    Private tChartDefaultLinkLag As cDimensionTime
    Private tChartDefaultLinkType As DalreliaGeneral.eRelationType
    Private tChartCalendarTextSecondFont As System.Drawing.Font
    Private tChartCalendarTextMinuteFont As System.Drawing.Font
    Private tChartCalendarTextHourFont As System.Drawing.Font
    Private tChartCalendarTextDayFont As System.Drawing.Font
    Private tChartCalendarTextWeekFont As System.Drawing.Font
    Private tChartCalendarTextMonthFont As System.Drawing.Font
    Private tChartCalendarTextQuarterFont As System.Drawing.Font
    Private tChartCalendarTextYearFont As System.Drawing.Font

    Private tLockPrintToDisplaySettings As Boolean
    'Variables for Print Zones and Printing
    Private tPrintBandSummaryBars As Boolean 'Print Summary bar regardless if a print zone is set. When none set the whole page is used as zone
    Private tPrintTaskID As Boolean
    Private tPrintTaskName As Boolean
    Private tPrintNoteMinWidthInches As Single
    Private tPrintNoteMinWidthPixels As Single     'In pixels to make display easier
    Private tPrintTaskNameFont As System.Drawing.Font
    Private tPrintTaskBarStyle As DalreliaGeneral.eTaskBarStyle 'TBS_RECTANGLE
    Private tPrintColor As cColorPrint
    Private tPrintRowHeightInches As Single 'Height of Rows for Print Grid
    Private tPrintRowHeightPixels As Single
    Private tPrintRowNumbers As Boolean 'Print Row Numbers to left of chart or not
    Private tPrintBandNamesOnRows As Boolean
    Private tPrintPageOrientation As Int32     'Set to 1 for Printing to Landscape copied from the settings file
    Private tPrintIncludeSaturdays As Boolean  'Print Saturdays, Sundays, or Holidays (as they apply)
    Private tPrintIncludeSundays As Boolean
    Private tPrintIncludeHolidays As Boolean
    Private tPrintIncludeCollapsedBands As Boolean
    Private tPrintDayLines As Boolean
    Private tPrintWeekLines As Boolean
    Private tPrintMonthLines As Boolean
    Private tPrintQuarterLines As Boolean
    Private tPrintYearLines As Boolean
    Private tPrintNoWorkVerticalHatch As Boolean
    Private tPrintTaskLineType As Int32 'Task Line Type for PrintTaskBarStyle 1 = Line_Circle; 2 = Rectangle
    Private tPrintTaskBarLineStyle As cLineStyle
    Private tPrintTaskLineWidthInches As Single
    Private tPrintTaskBarProgressLineStyle As cLineStyle
    Private tPrintTaskLineProgressWidthInches As Single
    Private tPrintTaskEndRadiusInches As Single  'end handle for the task's start and end
    Private tPrintTaskEndRadiusPixels As Single  'end handle for the task's start and end, used to speed up drawing
    Private tPrintCompletedTasks As Boolean
    Private tPrintMileStoneTasks As Boolean
    Private tPrintBandSummaryBarLineStyle As cLineStyle
    Private tPrintSummaryLineWidthInches As Single
    Private tPrintSummaryLineWidthPixels As Single
    Private tPrintSummaryLineEndRadiusInches As Single
    Private tPrintMileStoneBorderWidthInches As Single
    Private tPrintMileStoneBorderWidthPixels As Single
    Private tPrintTaskProgress As Boolean

    'Some items will be session variables
    Private tPrintInchesPerDay As Double
    Private tPrintSettings As System.Drawing.Printing.PrinterSettings

    Private tPrintPageSettings As System.Drawing.Printing.PageSettings
    Private tPrintFitToPage As Boolean
    Private tPrintWithColor As Boolean
    Private tPrintOnlyPagesWithTasks As Boolean
    'Print Font Variables
    Private tPrintTaskTextFont As System.Drawing.Font
    Private tPrintCalendarTextSecondFont As System.Drawing.Font
    Private tPrintCalendarTextMinuteFont As System.Drawing.Font
    Private tPrintCalendarTextHourFont As System.Drawing.Font
    Private tPrintCalendarTextDayFont As System.Drawing.Font
    Private tPrintCalendarTextWeekFont As System.Drawing.Font
    Private tPrintCalendarTextMonthFont As System.Drawing.Font
    Private tPrintCalendarTextQuarterFont As System.Drawing.Font
    Private tPrintCalendarTextYearFont As System.Drawing.Font

    ' materials for testing new horizontal lines when printing style
    Private tPrintSecondLineStyle As cLineStyle
    Private tPrintMinuteLineStyle As cLineStyle
    Private tPrintHourLineStyle As cLineStyle
    Private tPrintDayLineStyle As cLineStyle
    Private tPrintWeekLineStyle As cLineStyle
    Private tPrintMonthLineStyle As cLineStyle
    Private tPrintQuarterLineStyle As cLineStyle
    Private tPrintYearLineStyle As cLineStyle
    'Print Background variables


    Private tPrintChartRowBackGroundStrips As Boolean 'Print the Row Background Stripes
    Private tPrintBandLineBackgroundColor As Boolean 'Print the Band Line Background Color

    Private tPrintCalendarLocationTop As Boolean  'Add 06/12/2008
    Private tPrintCalendarLocationBottom As Boolean     'Add 06/12/2008
    Private tPrintCalendarLocationRows As Boolean       'Add 06/12/2008

    'Pen and Brush Properties - Not serialized and reset when properties is called with a New
    <NonSerialized()> Private mPenTaskNoWorkSpan As System.Drawing.Pen
    <NonSerialized()> Private mPenTaskNormal As System.Drawing.Pen
    <NonSerialized()> Private mPenTaskSelected As System.Drawing.Pen
    <NonSerialized()> Private mPenTaskShadow As System.Drawing.Pen
    <NonSerialized()> Private mPenTaskPredecessor As System.Drawing.Pen
    <NonSerialized()> Private mPenTaskSuccessor As System.Drawing.Pen
    <NonSerialized()> Private mPenMileStoneBorder As System.Drawing.Pen
    <NonSerialized()> Private mBrushMileStoneFill As System.Drawing.SolidBrush
    <NonSerialized()> Private mPenBandSelected As System.Drawing.Pen
    <NonSerialized()> Private mPenBandActive As System.Drawing.Pen
    <NonSerialized()> Private mPenBandSummary As System.Drawing.Pen
    <NonSerialized()> Private mPenBandSummaryEnd As System.Drawing.Pen
    <NonSerialized()> Private mPenBandToParent As System.Drawing.Pen
    <NonSerialized()> Private mPenFrozen As System.Drawing.Pen
    <NonSerialized()> Private mBrushFrozen As System.Drawing.SolidBrush
    <NonSerialized()> Private mPenProgress As System.Drawing.Pen
    <NonSerialized()> Private mPenHatchProgress As System.Drawing.Pen
    <NonSerialized()> Private mBrushHatchProgress As System.Drawing.Drawing2D.HatchBrush
    <NonSerialized()> Private mBrushTaskComplete As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskNormal As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskSelected As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskImpacted As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskNoPreds As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskCritical As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskNoWorkSpan As System.Drawing.SolidBrush
    <NonSerialized()> Private mBrushTaskText As System.Drawing.SolidBrush
    <NonSerialized()> Private mFormatTaskText As StringFormat
    <NonSerialized()> Private mBrushTaskTextBox As System.Drawing.SolidBrush
    <NonSerialized()> Private mPenTaskTextBox As System.Drawing.Pen

#End Region 'Chart Variables ===========================================================================================

    ''' <summary>
    ''' Set to True by many property setters and by OnDeserialized through
    ''' BandSummaryBarEndHeightInches. It is cleared by the constructor and both copy methods, and
    ''' Save does not write it.
    ''' </summary>
    Private mChangesNotSaved As Boolean

#Region "Region Properties Section"
    '---------------- Project Properties ----------------

    <System.ComponentModel.Description("The Unique ID for the Property Set"), _
    CategoryAttribute("General"), _
    System.ComponentModel.Browsable(True)> _
    Property ID() As Long
        Get
            Return Me.mID
        End Get
        Set(ByVal value As Long)
            Me.mID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting it changes the key ItemGUIDof matches on, so a set renumbered this way no longer
    ''' pairs with its stored twin in ResetSettingsAfterLoad.
    ''' </summary>
    <System.ComponentModel.Description("The Global Unique ID for the Property Set"), _
    CategoryAttribute("General"), _
    System.ComponentModel.Browsable(True)> _
    Property gID() As Guid
        Get
            Return Me.mGUID
        End Get
        Set(ByVal value As Guid)
            Me.mGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Recorded by Clone and copied by both copy methods; Save and Load persist it alongside the
    ''' set's own GUID.
    ''' </summary>
    <System.ComponentModel.Description("The Original Property Set GUID"), _
    CategoryAttribute("General"), _
    System.ComponentModel.Browsable(True)> _
    Property ClonedFromGuid() As Guid
        Get
            Return Me.mClonedFromGuid
        End Get
        Set(ByVal value As Guid)
            Me.mClonedFromGuid = value
        End Set
    End Property

    <System.ComponentModel.Description("The Property Set GUID string"), _
    CategoryAttribute("General"), _
    System.ComponentModel.Browsable(True)> _
    ReadOnly Property globalID() As String
        Get
            Return Me.mGUID.ToString
        End Get
    End Property
    ''' <summary>
    ''' Text form of the cloned-from GUID, in the same format as globalID.
    ''' </summary>
    ReadOnly Property globalClonedFromID() As String
        Get
            Return Me.mClonedFromGuid.ToString
        End Get
    End Property

    ''' <summary>
    ''' Returns the user-given name, so a list that shows the set displays that name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.mName
    End Function


    '------------------ Calendar Properties --------------
    <System.ComponentModel.Description("Class Calendar Properties"), _
    CategoryAttribute("Calendar"), _
    System.ComponentModel.Browsable(True)> _
    Public Property ClassCalendar() As cCalendar
        Get
            Return Me.mClassCalendar
        End Get
        Set(ByVal value As cCalendar)
            ' Keeps the numeric ID in step with the object through CalZIndex. Assigning Nothing
            ' throws, since CalZIndex is read from the value.
            Me.mClassCalendar = value
            Me.mClassCalendarID = Me.mClassCalendar.CalZIndex
        End Set
    End Property

    ''' <summary>
    ''' Unlike the note-default setters, this one does not mark unsaved changes, although Save
    ''' persists the flag.
    ''' </summary>
    <System.ComponentModel.Description("Display Chart Notes?"), _
    CategoryAttribute("Chart"), _
    BrowsableAttribute(True)> _
    Property ChartShowNotes() As Boolean
        Get
            ChartShowNotes = Me.mChartShowNotes
        End Get
        Set(ByVal value As Boolean)
            Me.mChartShowNotes = value
        End Set
    End Property

    <System.ComponentModel.Description("Default Chart Note Properties"), _
    CategoryAttribute("Chart"), _
    BrowsableAttribute(True)> _
    Public Property NotesDefaultChart() As cPropertiesTextBox
        Get
            Return Me.mNotesDefaultChart
        End Get
        Set(ByVal value As cPropertiesTextBox)
            ' Replacing a default marks unsaved changes; changing a property on the returned
            ' object through the getter does not.
            Me.mNotesDefaultChart = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Default Rich Text Note Properties"), _
    CategoryAttribute("Chart"), _
    BrowsableAttribute(True)> _
    Public Property NotesDefaultChartRTF() As cPropertiesTextBox
        Get
            Return Me.mNotesDefaultChartRTF
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mNotesDefaultChartRTF = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Default Band Note Properties"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property NotesDefaultBand() As cPropertiesTextBox
        Get
            Return Me.mNotesDefaultBand
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mNotesDefaultBand = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Default Activity Note Properties"), _
     CategoryAttribute("Activity"), _
     BrowsableAttribute(True)> _
     Public Property NotesDefaultTask() As cPropertiesTextBox
        Get
            Return Me.mNotesDefaultTask
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mNotesDefaultTask = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Default Activity Name Properties"), _
     CategoryAttribute("Activity"), _
     BrowsableAttribute(True)> _
     Public Property TaskNameDefault() As cPropertiesTextBox
        Get
            Return Me.mTaskNameDefault
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mTaskNameDefault = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Default Milestone Name Properties"), _
     CategoryAttribute("Milestone"), _
     BrowsableAttribute(True)> _
     Public Property MileStoneNameDefault() As cPropertiesTextBox
        Get
            Return Me.mMileStoneNameDefault
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mMileStoneNameDefault = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Default Band Name Properties"), _
     CategoryAttribute("Band"), _
     BrowsableAttribute(True)> _
     Public Property BandNameDefault() As cPropertiesTextBox
        Get
            Return Me.mBandNameDefault
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mBandNameDefault = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Default Marker Line Properties"), _
     CategoryAttribute("MarkerLine"), _
     BrowsableAttribute(True)> _
     Public Property NotesDefaultMarkerLine() As cPropertiesTextBox
        Get
            Return Me.mNotesDefaultMarkerLine
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mNotesDefaultMarkerLine = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Default Resource Name Properties"), _
    CategoryAttribute("Resource"), _
    BrowsableAttribute(True)> _
    Public Property NotesDefaultResource() As cPropertiesTextBox
        Get
            Return Me.mNotesDefaultResource
        End Get
        Set(ByVal value As cPropertiesTextBox)
            Me.mNotesDefaultResource = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' The milestone default is persisted as its own nested record by Save and is cloned by both
    ''' copy methods.
    ''' </summary>
    <System.ComponentModel.Description("Default Milestone Properties"), _
    CategoryAttribute("Milestone"), _
    BrowsableAttribute(True)> _
    Public Property MileStoneDefault() As cPropertiesMileStone
        Get
            Return Me.mMileStoneDefault
        End Get
        Set(ByVal value As cPropertiesMileStone)

            Me.mMileStoneDefault = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Replacing the marker line default marks unsaved changes; SetPropertiesEqual shares this
    ''' object between sets, so edits to it can show in another set.
    ''' </summary>
    <System.ComponentModel.Description("Default Marker Line Properties"), _
    CategoryAttribute("MarkerLine"), _
    BrowsableAttribute(True)> _
    Public Property MarkerLineDefault() As cPropertiesMarkerLine
        Get
            Return Me.mMarkerLineDefault
        End Get
        Set(ByVal value As cPropertiesMarkerLine)
            Me.mMarkerLineDefault = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    '------------------ Chart Properties --------------
    <System.ComponentModel.Description("Chart Notes - Display Border?"), _
    CategoryAttribute("Chart"), _
    BrowsableAttribute(True)> _
    Default Public Property ChartNoteBorder(ByVal pShowBorder As Boolean) As Boolean
        Get
            ' Default property of the class. It reads and writes the chart note default's
            ' DisplayBorderLine and marks unsaved changes on set.
            Return Me.mNotesDefaultChart.DisplayBorderLine
        End Get
        Set(ByVal value As Boolean)

            Me.mNotesDefaultChart.DisplayBorderLine = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Like ChartNoteBorder, these border properties forward to one text-box default each and mark
    ''' unsaved changes on set.
    ''' </summary>
    Public Property TaskNoteBorder(ByVal pShowBorder As Boolean) As Boolean
        Get
            Return Me.mNotesDefaultTask.DisplayBorderLine
        End Get
        Set(ByVal value As Boolean)

            Me.mNotesDefaultTask.DisplayBorderLine = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    Public Property TaskNameBorder(ByVal pShowBorder As Boolean) As Boolean
        Get
            Return Me.mTaskNameDefault.DisplayBorderLine
        End Get
        Set(ByVal value As Boolean)

            Me.mTaskNameDefault.DisplayBorderLine = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    Public Property MileStoneNameBorder(ByVal pShowBorder As Boolean) As Boolean
        Get
            Return Me.mMileStoneNameDefault.DisplayBorderLine
        End Get
        Set(ByVal value As Boolean)

            Me.mMileStoneNameDefault.DisplayBorderLine = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    Public Property BandNoteBorder(ByVal pShowBorder As Boolean) As Boolean
        Get
            Return Me.mNotesDefaultBand.DisplayBorderLine
        End Get
        Set(ByVal value As Boolean)

            Me.mNotesDefaultBand.DisplayBorderLine = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' The font properties forward to the text-box defaults' TextFont. A default replaced through
    ''' its own property changes what these return.
    ''' </summary>
    <System.ComponentModel.Description("Chart Note Font"), _
    CategoryAttribute("Chart"), _
    BrowsableAttribute(True)> _
    Public Property ChartNoteFont() As Font
        Get
            Return Me.mNotesDefaultChart.TextFont
        End Get
        Set(ByVal value As Font)
            Me.mNotesDefaultChart.TextFont = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Activity Note Font"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskNoteFont() As Font
        Get
            Return Me.mNotesDefaultTask.TextFont
        End Get
        Set(ByVal value As Font)
            Me.mNotesDefaultTask.TextFont = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Band Note Font"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property BandNoteFont() As Font
        Get
            Return Me.mNotesDefaultBand.TextFont
        End Get
        Set(ByVal value As Font)
            Me.mNotesDefaultBand.TextFont = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' The marker-line note font forwards to the marker note default, not to the marker line
    ''' default object.
    ''' </summary>
    <System.ComponentModel.Description("Marker Line Note Font"), _
    CategoryAttribute("MarkerLine"), _
    BrowsableAttribute(True)> _
    Public Property MarkerLineNoteFont() As Font
        Get
            Return Me.mNotesDefaultMarkerLine.TextFont
        End Get
        Set(ByVal value As Font)
            Me.mNotesDefaultMarkerLine.TextFont = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Resource Note Font"), _
   CategoryAttribute("Resource"), _
   BrowsableAttribute(True)> _
   Public Property ResourceNoteFont() As Font
        Get
            Return Me.mNotesDefaultResource.TextFont
        End Get
        Set(ByVal value As Font)
            Me.mNotesDefaultResource.TextFont = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Display Activities?"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(False)> _
    Public Property DisplayActivities() As Boolean
        Get
            Return Me.mDisplayActivities
        End Get
        Set(ByVal value As Boolean)
            Me.mDisplayActivities = value
        End Set
    End Property

    ''' <summary>
    ''' Does not mark unsaved changes, and OnDeserialized forces it back to True.
    ''' </summary>
    <System.ComponentModel.Description("Fill in handles on Activity Bar ends"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskFillEndHandle() As Boolean
        Get
            Return Me.mTaskFillEndHandle
        End Get
        Set(ByVal value As Boolean)
            Me.mTaskFillEndHandle = value
        End Set
    End Property

    ''' <summary>
    ''' A pixel offset kept even, so that its half is a whole pixel: 7 becomes 8, with a half of 4
    ''' and a double of 16. UpdateTaskProperties writes the field directly and can leave it odd.
    ''' </summary>
    <System.ComponentModel.Description("Offset for Activity Bar"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskBarOffset() As Integer 'Based on a inch value and units set when define, then used in so many pixel values
        Get
            Return CInt(Me.mTaskBarOffset) 'Prefer working in pixels so try it that way......
        End Get
        Set(ByVal value As Integer) 'In Pixels
            ' Mod 2 of a negative odd number is -1, so only positive odd values are bumped.
            Dim myCheck As Integer = value Mod 2
            If myCheck > 0 Then
                'Value is odd so need to add one
                value += 1
            End If
            Me.mTaskBarOffset = value
            Me.mTaskBarOffsetHalf = Me.mTaskBarOffset / 2.0!
            Me.mTaskBarOffset2X = Me.mTaskBarOffset * 2.0!
        End Set
    End Property

    ''' <summary>
    ''' CInt rounds halves to even: a field of 3.5 gives 4, and 2.5 would give 2.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property TaskBarOffsetHalf() As Integer
        Get
            Return CInt(Me.mTaskBarOffsetHalf)
        End Get
    End Property

    <System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property TaskBarOffset2X() As Integer
        Get
            Return CInt(Me.mTaskBarOffset2X)
        End Get
    End Property

    ''' <summary>
    ''' Copies this set's line-style widths, dash styles, task colors and the progress hatch style
    ''' into My.Settings, which the parameterized constructor and SetDefaultValues read for new
    ''' sets. mBrushHatchProgress must exist, because its HatchStyle is read. Band colors are not
    ''' copied.
    ''' </summary>
    Sub SaveProjectLineStylesToDefault()
        Dim mySetting As My.MySettings = My.Settings
        With mySetting
            .TaskDefaultProgressColor = Me.mTaskBarProgressLineStyle.LineColor
            .TaskDefaultProgressWidthInches = Me.mTaskBarProgressLineStyle.LineWidthInches
            .TaskDefaultProgressDashStyle = Me.mTaskBarProgressLineStyle.LineDashStyle

            .TaskDefaultTaskBarWidthInches = Me.mTaskBarLineStyle.LineWidthInches
            .TaskDefaultTaskBarColor = Me.mTaskBarLineStyle.LineColor
            .TaskDefaultTaskBarDashStyle = Me.mTaskBarLineStyle.LineDashStyle

            .BandDefaultBarWidthInches = Me.mBandSummaryBarLineStyle.LineWidthInches
            .BandDefaultBarEndWidthInches = Me.mBandSummaryBarEndLineStyle.LineWidthInches
            .BandDefaultParentLineWidthInches = Me.mBandSummaryBarToParentLineStyle.LineWidthInches
            .BandDefaultBarEndHeightInches = Me.mBandSummaryBarEndHeightInches

            .BandDefaultBarEndDashStyle = Me.mBandSummaryBarEndLineStyle.LineDashStyle
            .BandDefaultBarDashStyle = Me.mBandSummaryBarLineStyle.LineDashStyle
            .BandDefaultParentLineDashStyle = Me.mBandSummaryBarToParentLineStyle.LineDashStyle

            .TaskDefaultProgressHatchStyle = Me.mBrushHatchProgress.HatchStyle


        End With


    End Sub
    ''' <summary>
    ''' Reapplies the My.Settings defaults to the existing line styles and size fields, so the line
    ''' styles must already exist. Task widths convert with the X factor and band widths with the Y
    ''' factor. At 96 by 120 DPI, a 0.06 inch band bar becomes 7.2 pixels, while a task bar of the
    ''' same width becomes 5.76.
    ''' </summary>
    Private Sub SetDefaultValues()
        Dim mySetting As My.MySettings = My.Settings
        With mySetting

            Me.mTaskBarLineStyle.SetLineWidthInches(.TaskDefaultTaskBarWidthInches, sPixelsXPerInch)
            Me.mTaskBarProgressLineStyle.SetLineWidthInches(.TaskDefaultProgressWidthInches, sPixelsXPerInch)
            'Take care of pixels also with this routine
            Me.TaskSelectionHeightInches = .TaskDefaultSelectionHeightInches
            ' mTaskLineEndRadiusInches was set by the constructor just before, so its pixel copy
            ' is recomputed here. mSummaryLineEndRadiusInches is still 0 for a new set, giving 0
            ' pixels.
            Me.mTaskLineEndRadiusPixels = Me.mTaskLineEndRadiusInches * sPixelsXPerInch
            Me.TaskBarOffset = CInt(0.07 * sPixelsXPerInch)
            Me.mTaskFillEndHandle = True
            Me.mSummaryLineEndRadiusPixels = Me.mSummaryLineEndRadiusInches * sPixelsXPerInch
            Me.mBandSummaryBarLineStyle.SetLineWidthInches(.BandDefaultBarWidthInches, sPixelsYPerInch)
            Me.mBandSummaryBarEndLineStyle.SetLineWidthInches(.BandDefaultBarEndWidthInches, sPixelsYPerInch)
            Me.mBandSummaryBarToParentLineStyle.SetLineWidthInches(.BandDefaultParentLineWidthInches, sPixelsYPerInch)
            Me.BandSummaryBarEndHeightInches = .BandDefaultBarEndHeightInches


        End With


    End Sub

#End Region 'Properties ======================================================================================

#Region "Region Create Pens and Brushes"

    ''' <summary>
    ''' Called from the parameterized constructor; defaults come first, then pens, because the pens
    ''' take their widths from the line styles.
    ''' </summary>
    Private Sub CreatePensAndBrushes()

        Me.SetDefaultValues()
        'Create the display pens and brushes
        Me.CreatePensAndBrushesForDisplay()
    End Sub
    ' Pens and brushes use a lot of resources when printing due to matching bug
    Public Sub UpdatePensAndBrushes()

        ' Refreshes everything drawing-related from the current settings: first the progress
        ' offset pixels, then the project's band-line background brush, then this set's own pens.
        ' While sPrinting is set, mProject and its ChartRows must both exist, since that branch
        ' uses them directly.
        Me.TaskProgressOffsetInches = Me.mTaskProgressOffsetInches 'Updates Pixels also
        '----------------------------- Update Pens and Brushes for Print -------------------------------
        If sPrinting Then
            Me.mProject.ChartRows.BandLineBrushUpdate(Me.mProject.PropertiesChart.BandLineBackgroundColor)
        ElseIf Not Me.mProject Is Nothing Then
            If Not Me.mProject.ChartRows Is Nothing Then
                Me.mProject.ChartRows.BandLineBrushUpdate(Me.mProject.PropertiesChart.BandLineBackgroundColor)
            End If

        End If
        '----------------------------- Update Pens and Brushes for Chart -----------------------------
        Me.UpdatePensAndBrushesForDisplay()
    End Sub
    ''' <summary>
    ''' Recolors the existing pens and brushes in place when every listed one exists. Otherwise it
    ''' rebuilds them all through CreatePensAndBrushesForDisplay and stops, so a freshly
    ''' deserialized set, whose pens are all Nothing, takes the create path. Colors come from the
    ''' project's cPropertiesChart for selection, critical path, predecessors and similar states,
    ''' and from mChartColor for fills, text, hatch and bands.
    ''' </summary>
    Private Sub UpdatePensAndBrushesForDisplay()
        Try

            If Me.mPenBandSummary Is Nothing Or Me.mPenBandSelected Is Nothing Or _
                Me.mPenBandActive Is Nothing Or Me.mPenFrozen Is Nothing Or _
                Me.mPenHatchProgress Is Nothing Or Me.mPenProgress Is Nothing Or _
                Me.mPenTaskNoWorkSpan Is Nothing Or Me.mPenTaskPredecessor Is Nothing Or _
                Me.mPenTaskSelected Is Nothing Or Me.mPenTaskSuccessor Is Nothing Or _
                Me.mPenTaskTextBox Is Nothing Or Me.mBrushFrozen Is Nothing Or _
                Me.mBrushHatchProgress Is Nothing Or Me.mBrushTaskComplete Is Nothing Or _
                Me.mBrushTaskCritical Is Nothing Or Me.mBrushTaskImpacted Is Nothing Or _
                Me.mBrushTaskNoPreds Is Nothing Or Me.mBrushTaskNormal Is Nothing Or _
                Me.mBrushTaskNoWorkSpan Is Nothing Or Me.mBrushTaskSelected Is Nothing Or _
                Me.mBrushTaskText Is Nothing Or Me.mBrushTaskTextBox Is Nothing Or _
                Me.mPenBandSummaryEnd Is Nothing Or Me.mPenBandToParent Is Nothing Then
                Me.CreatePensAndBrushesForDisplay()
                Exit Sub
            End If

            ' mProject must be attached here; a Nothing project throws into the Catch, which only
            ' prints, and every color stays as before.
            Dim myPropertiesChart As cPropertiesChart = Me.mProject.PropertiesChart
            With myPropertiesChart
                'Misc colors
                Me.mBrushTaskCritical.Color = .CriticalPathColor
                Me.mBrushTaskImpacted.Color = .MoveImpactedTasksColor
                Me.mBrushTaskNoPreds.Color = .NoPredecessorsColor
                Me.mPenFrozen.Color = .FrozenColor
                Me.mPenTaskSelected.Color = .SelectedTaskColor
                Me.mBrushTaskSelected.Color = .SelectedTaskColor
                Me.mPenTaskShadow.Color = .ShadowTaskColor
                Me.mPenTaskPredecessor.Color = .PredecessorColor
                Me.mPenTaskSuccessor.Color = .SuccessorColor

                Me.mBrushTaskTextBox.Color = .SelectedTaskNameBorderColor
                Me.mPenTaskTextBox.Color = .SelectedTaskNameBorderColor
            End With
            Dim myColorChart As cColorChart = Me.mChartColor
            With myColorChart
                'Activity name bar info
                Me.mBrushTaskText.Color = .TaskTextFontColor
                Me.mBrushTaskNoWorkSpan.Color = .TaskNoWorkColor


                Me.mFormatTaskText.FormatFlags = StringFormatFlags.NoWrap
                'Progress pens and brushes
                'making two brushes instead of one and just hiding the backplane color did not have
                'any affect on speed when printing column tests.

                Me.mBrushFrozen.Color = Color.AntiqueWhite
                ' A HatchBrush's style and colors cannot be changed after construction, so the
                ' brush is disposed and replaced, and the hatch pen is then pointed at the new
                ' one.
                Me.mBrushHatchProgress.Dispose()
                Me.mBrushHatchProgress = New HatchBrush(.ProgressHatchStyle, _
                                                        .ProgressHatchForeground, _
                                                        .ProgressHatchBackground)
                Me.mPenHatchProgress.Brush = Me.mBrushHatchProgress
                Me.mPenHatchProgress.Width = Me.mTaskBarProgressLineStyle.LineWidthPixels
                'Activity Fill color information
                Me.mBrushTaskComplete.Color = .TaskComplete
                Me.mBrushTaskNormal.Color = .TaskFill
                ' Pens derived from line styles are replaced with fresh clones rather than
                ' recolored, so a caller still holding the previous pen object keeps the old
                ' width, color and dash.
                Me.mPenTaskNormal = CType(Me.mTaskBarLineStyle.LinePen.Clone, Pen)
                '---
                Me.mPenTaskSelected.Width = Me.mTaskBarLineStyle.LineWidthPixels
                '----------------------------------------------------------------------------------------
                Me.mPenBandSelected = CType(Me.mBandSummaryBarLineStyle.LinePen.Clone, Pen)
                Me.mPenBandSelected.Color = .BandSelected
                'Band Pens for selected bands a line for summary bar be a box 
                'again.   working on bands currently
                Me.mPenBandActive = CType(Me.mBandSummaryBarLineStyle.LinePen.Clone, Pen)
                Me.mPenBandActive.Color = .BandActive

                'This pen is to outline summary bar 
                Me.mPenBandSummary = CType(Me.mBandSummaryBarLineStyle.LinePen.Clone, Pen)
                Me.mPenBandSummaryEnd = CType(Me.mBandSummaryBarEndLineStyle.LinePen.Clone, Pen)
                Me.mPenBandToParent = CType(Me.mBandSummaryBarToParentLineStyle.LinePen.Clone, Pen)

                Me.mPenTaskNoWorkSpan.Color = Color.RosyBrown
                Me.mPenTaskNoWorkSpan.Width = Me.mTaskBarLineStyle.LineWidthPixels
                Me.mPenTaskNoWorkSpan.DashStyle = DashStyle.Dot
                'mPenTaskSelected already updated
                ' This pen is used when drawing the shadow task bar
                Me.mPenTaskShadow.Width = Me.mTaskBarLineStyle.LineWidthPixels
                'Predecessor Task bar info
                Me.mPenTaskPredecessor.Width = Me.mTaskBarLineStyle.LineWidthPixels
                'Successor Task bar info
                Me.mPenTaskSuccessor.Width = Me.mTaskBarLineStyle.LineWidthPixels

                ' The progress color is copied into the line style before its pen is cloned, so
                ' the progress pen follows mChartColor.
                Me.mTaskBarProgressLineStyle.LineColor = myColorChart.Progress

                Me.mPenProgress = CType(Me.mTaskBarProgressLineStyle.LinePen.Clone, Pen)


            End With
        Catch ex As Exception
            Debug.Print("Error cProperties.UpdatePensAndBrushesForDisplay - {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Points this set's pens, brushes, format and line styles at the master set's objects instead
    ''' of copying them, so later changes to the master's objects show in both sets. A Nothing
    ''' master returns with nothing changed.
    ''' </summary>
    Private Sub UpdatePensAndBrushesForShadow(ByVal pMasterProperties As cProperties)
        Try

            If pMasterProperties Is Nothing Then Exit Sub

            With pMasterProperties
                Me.mBrushTaskCritical = .mBrushTaskCritical
                Me.mBrushTaskImpacted = .mBrushTaskImpacted
                Me.mBrushTaskNoPreds = .mBrushTaskNoPreds
                Me.mPenFrozen = .mPenFrozen
                Me.mBrushFrozen = .mBrushFrozen
                Me.mPenTaskSelected = .mPenTaskSelected
                Me.mBrushTaskSelected = .mBrushTaskSelected
                Me.mPenTaskPredecessor = .mPenTaskPredecessor
                Me.mPenTaskShadow = .mPenTaskShadow
                Me.mPenTaskSuccessor = .mPenTaskSuccessor
                Me.mBrushTaskTextBox = .mBrushTaskTextBox
                Me.mPenTaskTextBox = .mPenTaskTextBox
                'Activity name bar info
                Me.mBrushTaskNoWorkSpan = .mBrushTaskNoWorkSpan
                Me.mBrushTaskText = .mBrushTaskText
                Me.mFormatTaskText = .mFormatTaskText
                Me.mBrushHatchProgress = .mBrushHatchProgress
                Me.mPenHatchProgress = .mPenHatchProgress
                'Activity Fill color information
                Me.mBrushTaskComplete = .mBrushTaskComplete
                Me.mBrushTaskNormal = .mBrushTaskNormal
                Me.mTaskBarLineStyle = .mTaskBarLineStyle
                Me.mPenTaskNormal = .mPenTaskNormal

                Me.mBandSummaryBarLineStyle = .mBandSummaryBarLineStyle
                Me.mBandSummaryBarEndLineStyle = .mBandSummaryBarEndLineStyle
                Me.mBandSummaryBarToParentLineStyle = .mBandSummaryBarToParentLineStyle

                Me.mPenBandSelected = .mPenBandSelected
                Me.mPenBandActive = .mPenBandActive
                Me.mPenBandSummary = .mPenBandSummary
                Me.mPenBandSummaryEnd = .mPenBandSummaryEnd
                Me.mPenBandToParent = .mPenBandToParent
                Me.mPenTaskNoWorkSpan = .mPenTaskNoWorkSpan
                Me.mTaskBarProgressLineStyle = .mTaskBarProgressLineStyle
                Me.mPenProgress = .mPenProgress

            End With
        Catch ex As Exception
            Debug.Print("Error cProperties.UpdatePensAndBrushesForShadow - {0}", ex.Message)
        End Try
    End Sub

    'This routine has a problem sometime both print and error and is unable to find it
    Private Sub CreatePensAndBrushesForDisplay()

        ' Creates every display pen and brush from scratch. mProject and its PropertiesChart,
        ' mChartColor and all five line styles must exist; a missing one throws into the Catch,
        ' which only prints and leaves the pens after that point unassigned.
        Try
            Dim myPropertiesChart As cPropertiesChart = Me.mProject.PropertiesChart
            With myPropertiesChart
                'Misc colors
                Me.mBrushTaskCritical = New SolidBrush(.CriticalPathColor)
                Me.mBrushTaskImpacted = New SolidBrush(.MoveImpactedTasksColor)
                Me.mBrushTaskNoPreds = New SolidBrush(.NoPredecessorsColor)
                Me.mPenFrozen = New Pen(.FrozenColor)
                Me.mBrushFrozen = New SolidBrush(.FrozenColor)
                ' The selection, predecessor, shadow and successor pens take the task-bar style's
                ' pixel width, so a bar-width change needs a rebuild or an update pass to reach
                ' them.
                Me.mPenTaskSelected = New Pen(.SelectedTaskColor, Me.mTaskBarLineStyle.LineWidthPixels)
                Me.mBrushTaskSelected = New SolidBrush(.SelectedTaskColor)
                Me.mPenTaskPredecessor = New Pen(.PredecessorColor, Me.mTaskBarLineStyle.LineWidthPixels)
                Me.mPenTaskShadow = New Pen(.ShadowTaskColor, Me.mTaskBarLineStyle.LineWidthPixels)
                Me.mPenTaskSuccessor = New Pen(.SuccessorColor, Me.mTaskBarLineStyle.LineWidthPixels)
                Me.mBrushTaskTextBox = New SolidBrush(.SelectedTaskNameBorderColor)
                Me.mPenTaskTextBox = New Pen(.SelectedTaskNameBorderColor)
            End With

            Dim myColorChart As cColorChart = Me.mChartColor
            With myColorChart
                Me.mBrushTaskNoWorkSpan = New SolidBrush(.TaskNoWorkColor)
                'Activity name bar info
                Me.mBrushTaskText = New SolidBrush(.TaskTextFontColor)
                ' NoWrap keeps a task name on one line; UpdatePensAndBrushesForDisplay sets the
                ' same flag on the existing format.
                Me.mFormatTaskText = New StringFormat() With {.FormatFlags = StringFormatFlags.NoWrap}
                'Progress pens and brushes
                'making two brushes instead of one and just hiding the backplane color did not have
                'any affect on speed when printing column tests.

                Me.mBrushHatchProgress = New HatchBrush(.ProgressHatchStyle, _
                                                        .ProgressHatchForeground, _
                                                        .ProgressHatchBackground)
                ' The hatch pen is created with a plain color and then given the hatch brush, so
                ' it strokes with the hatch pattern at the progress width.
                Me.mPenHatchProgress = New Pen(.ProgressHatchForeground, _
                                               Me.mTaskBarProgressLineStyle.LineWidthPixels)
                Me.mPenHatchProgress.Brush = Me.mBrushHatchProgress
                'Activity Fill color information
                Me.mBrushTaskComplete = New SolidBrush(.TaskComplete)
                Me.mBrushTaskNormal = New SolidBrush(.TaskFill)

                ' UpdatePen runs on each line style before its pen is cloned, so the clones carry
                ' the current width, dash and color.
                Me.mTaskBarLineStyle.UpdatePen()
                Me.mPenTaskNormal = CType(Me.mTaskBarLineStyle.LinePen.Clone, Pen)
                '---
                'Band Pens for selected bands a line for summary bar be a box 
                'again.   working on bands currently
                Me.mBandSummaryBarLineStyle.UpdatePen()
                Me.mBandSummaryBarEndLineStyle.UpdatePen()
                Me.mBandSummaryBarToParentLineStyle.UpdatePen()
                ' The selected, active and summary band pens all start as clones of the summary
                ' bar pen and differ only in the color set afterwards.
                Me.mPenBandSelected = CType(Me.mBandSummaryBarLineStyle.LinePen.Clone, Pen)
                Me.mPenBandSelected.Color = .BandSelected

                Me.mPenBandActive = CType(Me.mBandSummaryBarLineStyle.LinePen.Clone, Pen)
                Me.mPenBandActive.Color = .BandActive

                'This pen is to outline summary bar 
                Me.mPenBandSummary = CType(Me.mBandSummaryBarLineStyle.LinePen.Clone, Pen)
                Me.mPenBandSummaryEnd = CType(Me.mBandSummaryBarEndLineStyle.LinePen.Clone, Pen)
                Me.mPenBandToParent = CType(Me.mBandSummaryBarToParentLineStyle.LinePen.Clone, Pen)

                ' The no-work pen uses a fixed RosyBrown color and a dotted dash, so it does not
                ' follow any chart color setting.
                Me.mPenTaskNoWorkSpan = New Pen(Color.RosyBrown, Me.mTaskBarLineStyle.LineWidthPixels)
                Me.mPenTaskNoWorkSpan.DashStyle = DashStyle.Dot

                ' The progress color is set before UpdatePen, so the cloned progress pen carries
                ' it.
                Me.mTaskBarProgressLineStyle.LineColor = .Progress

                Me.mTaskBarProgressLineStyle.UpdatePen()
                Me.mPenProgress = CType(Me.mTaskBarProgressLineStyle.LinePen.Clone, Pen)

            End With

        Catch ex As Exception
            Debug.Print("Error cProperties.CreatePensAndBrushesForDisplay - {0}", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The pen and brush properties from here on hand out the live objects, so code that changes
    ''' one changes it for every later user. None of these setters marks unsaved changes, since pens
    ''' are not saved.
    ''' </summary>
    <System.ComponentModel.Description("Activity Note Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskTextBox() As SolidBrush
        Get
            Return Me.mBrushTaskTextBox
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskTextBox = value
        End Set
    End Property
    <System.ComponentModel.Description("Activity Name Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenTaskTextBox() As Pen
        Get
            Return Me.mPenTaskTextBox
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskTextBox = value
        End Set
    End Property

    ' The text brush to draw the tasks text
    <System.ComponentModel.Description("Activity Name Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskText() As SolidBrush
        Get
            Return Me.mBrushTaskText
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskText = value
        End Set
    End Property

    <System.ComponentModel.Description("Impacted Activity Bar Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskImpacted() As SolidBrush
        Get
            Return Me.mBrushTaskImpacted
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskImpacted = value
        End Set
    End Property

    <System.ComponentModel.Description("Activity with no Predecessors Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskNoPreds() As SolidBrush
        Get
            Return Me.mBrushTaskNoPreds
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskNoPreds = value
        End Set
    End Property
    <System.ComponentModel.Description("Critical Activity Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskCritical() As SolidBrush
        Get
            Return Me.mBrushTaskCritical
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskCritical = value
        End Set
    End Property

    <System.ComponentModel.Description("Activity Brush for No Work region"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskNoWorkSpan() As SolidBrush
        Get
            Return Me.mBrushTaskNoWorkSpan
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskNoWorkSpan = value
        End Set
    End Property

    'Band Bar Colors

    <System.ComponentModel.Description("Activity Name Format String"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property FormatTaskText() As StringFormat
        Get
            ' The format object is cloned, not shared, by both copy methods; a format assigned
            ' here is replaced by a new one when the create path runs.
            Return Me.mFormatTaskText
        End Get
        Set(ByVal value As StringFormat)
            Me.mFormatTaskText = value
        End Set
    End Property

    <System.ComponentModel.Description("Frozen Activity Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenFrozen() As Pen 'Brush used to show the activities are frozen activities 
        Get
            Return Me.mPenFrozen
        End Get
        Set(ByVal value As Pen)
            Me.mPenFrozen = value
        End Set
    End Property

    <System.ComponentModel.Description("Frozen Activity Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushFrozen() As SolidBrush
        Get
            Return Me.mBrushFrozen
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushFrozen = value
        End Set
    End Property

    <System.ComponentModel.Description("Activity Progress Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenProgress() As Pen
        Get
            Return Me.mPenProgress
        End Get
        Set(ByVal value As Pen)
            Me.mPenProgress = value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the hatch brush here does not repoint mPenHatchProgress, which keeps the brush it
    ''' was given in the create or update pass.
    ''' </summary>
    <System.ComponentModel.Description("Activity Progress Hatch Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushHatchProgress() As HatchBrush
        Get
            Return Me.mBrushHatchProgress
        End Get
        Set(ByVal value As HatchBrush)
            Me.mBrushHatchProgress = value

        End Set
    End Property
    <System.ComponentModel.Description("Activity Progress Hatch Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenHatchProgress() As Pen
        Get
            Return Me.mPenHatchProgress
        End Get
        Set(ByVal value As Pen)
            Me.mPenHatchProgress = value

        End Set
    End Property


    <System.ComponentModel.Description("Completed Activity Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskComplete() As SolidBrush
        Get
            Return Me.mBrushTaskComplete
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskComplete = value
        End Set
    End Property

    <System.ComponentModel.Description("Normal Activity Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskNormal() As SolidBrush
        Get
            Return Me.mBrushTaskNormal
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskNormal = value
        End Set
    End Property

    ''' <summary>
    ''' The normal task pen is replaced with a new clone of the task-bar style's pen on every update
    ''' pass, so a pen set here lasts only until the next UpdatePensAndBrushes.
    ''' </summary>
    <System.ComponentModel.Description("Normal Activity Pen"), _
     CategoryAttribute("Activity"), _
     BrowsableAttribute(True)> _
    Public Property PenTaskNormal() As Pen
        Get
            Return Me.mPenTaskNormal
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskNormal = value
        End Set
    End Property

    <System.ComponentModel.Description("Selected Activity Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenTaskSelected() As Pen
        Get
            Return Me.mPenTaskSelected
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskSelected = value
        End Set
    End Property

    <System.ComponentModel.Description("Selected Activity Brush"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property BrushTaskSelected() As SolidBrush
        Get
            Return Me.mBrushTaskSelected
        End Get
        Set(ByVal value As SolidBrush)
            Me.mBrushTaskSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Also replaced on every update pass, with a clone of the band summary pen in the BandSelected
    ''' color.
    ''' </summary>
    <System.ComponentModel.Description("Band Selected Bar Brush"), _
   CategoryAttribute("Band"), _
   BrowsableAttribute(True)> _
   Public Property PenBandSelected() As Pen
        Get
            Return Me.mPenBandSelected
        End Get
        Set(ByVal value As Pen)
            Me.mPenBandSelected = value
        End Set
    End Property

    <System.ComponentModel.Description("Band Active Bar Brush"), _
   CategoryAttribute("Band"), _
   BrowsableAttribute(True)> _
   Public Property PenBandActive() As Pen 'BandSelectedBrush
        Get
            Return Me.mPenBandActive
        End Get
        Set(ByVal value As Pen)
            Me.mPenBandActive = value
        End Set
    End Property

    <System.ComponentModel.Description("Band Summary Bar Brush"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property PenBandSummary() As Pen
        Get
            Return Me.mPenBandSummary
        End Get
        Set(ByVal value As Pen)
            Me.mPenBandSummary = value
        End Set
    End Property

    <System.ComponentModel.Description("Band Summary Bar End Brush"), _
   CategoryAttribute("Band"), _
   BrowsableAttribute(True)> _
   Public Property PenBandSummaryEnd() As Pen
        Get
            Return Me.mPenBandSummaryEnd
        End Get
        Set(ByVal value As Pen)
            Me.mPenBandSummaryEnd = value
        End Set
    End Property

    <System.ComponentModel.Description("Band Summary Bar Pen to Connect to Parent"), _
   CategoryAttribute("Band"), _
   BrowsableAttribute(True)> _
   Public Property PenBandToParent() As Pen
        Get
            Return Me.mPenBandToParent
        End Get
        Set(ByVal value As Pen)
            Me.mPenBandToParent = value
        End Set
    End Property

    <System.ComponentModel.Description("Activity No Work Span Region Pen"), _
   CategoryAttribute("Activity"), _
   BrowsableAttribute(True)> _
    Public Property PenTaskNoWorkSpan() As Pen
        Get
            Return Me.mPenTaskNoWorkSpan
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskNoWorkSpan = value
        End Set
    End Property

    <System.ComponentModel.Description("Predecessor Activity Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenTaskPredecessor() As Pen
        Get
            Return Me.mPenTaskPredecessor
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskPredecessor = value
        End Set
    End Property
    ''' <summary>
    ''' For a project flagged as a shadow project, the master project's set supplies the pen, so
    ''' shadow bars use the master's color and width. The setter still writes only this set's field,
    ''' and mProject must be attached for the getter.
    ''' </summary>
    <System.ComponentModel.Description("Predecessor Activity Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenTaskShadow() As Pen
        Get
            If Me.mProject.mIAMShadowProject Then
                Return Me.mProject.mMasterProject.Properties.mPenTaskShadow
            Else
                Return Me.mPenTaskShadow
            End If
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskShadow = value
        End Set
    End Property

    <System.ComponentModel.Description("Successor Activity Pen"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property PenTaskSuccessor() As Pen
        Get
            Return Me.mPenTaskSuccessor
        End Get
        Set(ByVal value As Pen)
            Me.mPenTaskSuccessor = value
        End Set
    End Property

#End Region 'Create Pens and Brushes=================================================================================
#Region "Region Variables Moved to Properties Calendar"
    ''' <summary>
    ''' Persisted by Save and copied by SetPropertiesEqual only; SetPropertySettingsEqual leaves it
    ''' as it was.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property LastDisplayedPropertyPage() As DalreliaGeneral.ePropertyPage
        Get
            Return Me.mLastDisplayedPropertyPage
        End Get
        Set(ByVal value As DalreliaGeneral.ePropertyPage)
            Me.mLastDisplayedPropertyPage = value
        End Set
    End Property
    ''' <summary>
    ''' Returns and stores the array itself, so changes to the returned array change this set; Save
    ''' writes it with SaveIntegerArray.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property CustomColors() As Integer()
        Get
            Return Me.mCustomColors
        End Get
        Set(ByVal value As Integer())
            Me.mCustomColors = value
        End Set
    End Property
    ''' <summary>
    ''' Setting it alone leaves the pens built from the previous project's colors until
    ''' UpdatePensAndBrushes runs.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property DalreliaProject() As cDalreliaProject
        Get
            Return Me.mProject
        End Get
        Set(ByVal value As cDalreliaProject)
            Me.mProject = value
        End Set
    End Property

    ''' <summary>
    ''' Under the Rectangle bar style the getter returns the rectangle height, while the setter
    ''' always writes the selection fields. Example at 96 DPI: setting 0.1 stores 9.6 pixels and a
    ''' half of 0.05 inch or 4.8 pixels; setting 0.01 is raised to 0.04, or 3.84 pixels.
    ''' </summary>
    <System.ComponentModel.Description("Activity Selection Rectangle Height"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskSelectionHeightInches() As Single  'ActivitySelectionHeightInches
        Get
            If Me.mTaskBarStyle = DalreliaGeneral.eTaskBarStyle.Rectangle Then
                Return Me.mTaskRectangleHeightInches
            Else
                Return Me.mTaskSelectionHeightInches
            End If

        End Get
        Set(ByVal value As Single)
            If value < 0.04 Then value = 0.04!
            If value > 2 Then value = 2!

            Me.mTaskSelectionHeightInches = value
            Me.mTaskSelectionHeightPixels = value * sPixelsXPerInch
            Me.mTaskSelectionHeightHalfInches = value / 2.0!
            Me.mTaskSelectionHeightHalfPixels = Me.mTaskSelectionHeightPixels / 2.0!
        End Set

    End Property

    ''' <summary>
    ''' Follows the same Rectangle rule as the inch getter, returning the rectangle pixels under
    ''' that style.
    ''' </summary>
    <System.ComponentModel.Description("Activity Selection Rectangle Height in Pixels"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskSelectionHeightPixels() As Single
        Get
            If Me.mTaskBarStyle = DalreliaGeneral.eTaskBarStyle.Rectangle Then
                Return Me.mTaskRectangleHeightPixels
            Else
                Return Me.mTaskSelectionHeightPixels
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike the inch and pixel getters, this one does not switch to the rectangle height under
    ''' the Rectangle style.
    ''' </summary>
    <System.ComponentModel.Description("Activity Selection Rectangle Height"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskSelectionHeightMM() As Single
        Get
            Return InchesToUnits(1, mTaskSelectionHeightInches)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property TaskSelectionHeightHalfInches() As Single
        Get
            Return Me.mTaskSelectionHeightHalfInches
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property TaskSelectionHeightHalfPixels() As Single
        Get
            Return Me.mTaskSelectionHeightHalfPixels
        End Get
    End Property

    ''' <summary>
    ''' Setting it changes no pixel fields; UpdateTaskProperties has to be called with the new value
    ''' to refresh them.
    ''' </summary>
    Public Property XDisplayPixelsPerInch() As Single
        Get
            Return mXDisplayPixelsPerInch
        End Get
        Set(ByVal value As Single)
            Me.mXDisplayPixelsPerInch = value
        End Set
    End Property

    Public Property YDisplayPixelsPerInch() As Single
        Get
            Return Me.mYDisplayPixelsPerInch
        End Get
        Set(ByVal value As Single)
            Me.mYDisplayPixelsPerInch = value
        End Set
    End Property

    ''' <summary>
    ''' Changing the style does not copy the rectangle height into the selection fields. The
    ''' TaskSelection getters switch on the style, and the TaskRectangleHeightInches setter copies
    ''' the height only when the style is already Rectangle.
    ''' </summary>
    Public Property TaskBarStyle() As DalreliaGeneral.eTaskBarStyle
        Get
            Return Me.mTaskBarStyle
        End Get
        Set(ByVal value As DalreliaGeneral.eTaskBarStyle)
            Me.mTaskBarStyle = value
        End Set
    End Property

    ''' <summary>
    ''' This flag is persisted by Save and copied by both copy methods.
    ''' </summary>
    Public Property ForceNewRowOnConnectedTaskNoRelation() As Boolean
        Get
            Return Me.mForceNewRowOnConnectedTaskNoRelation
        End Get
        Set(ByVal value As Boolean)
            Me.mForceNewRowOnConnectedTaskNoRelation = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property ChangesNotSaved() As Boolean
        Get
            Return Me.mChangesNotSaved
        End Get
        Set(ByVal value As Boolean)
            Me.mChangesNotSaved = value
        End Set
    End Property
    ''' <summary>
    ''' Display and print units are stored as plain Int32 values, and each setter marks unsaved
    ''' changes.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property UnitsDisplay() As Int32
        Get
            Return Me.mUnitsDisplay
        End Get
        Set(ByVal value As Int32)
            Me.mUnitsDisplay = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property UnitsPrint() As Int32
        Get
            Return Me.mUnitsPrint
        End Get
        Set(ByVal value As Int32)
            Me.mUnitsPrint = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property UnitsDurationTime() As Int32
        Get
            Return Me.mUnitsDurationTime
        End Get
        Set(ByVal value As Int32)
            Me.mUnitsDurationTime = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property UnitsRelationshipTime() As Int16
        Get
            ' Exposed as Int16 but stored and saved as Int32, so CShort throws OverflowException
            ' for a stored value outside the Int16 range.
            Return CShort(Me.mUnitsRelationshipTime)
        End Get
        Set(ByVal value As Int16)
            Me.mUnitsRelationshipTime = value
            Me.mChangesNotSaved = True
        End Set
    End Property
    '........................Project......................................
    <System.ComponentModel.Description("Property Set Name"), _
    CategoryAttribute("Misc"), _
    BrowsableAttribute(True)> _
    Public Property Name() As String
        Get

            ' The name is also what ToString returns; renaming does not rename the milestone
            ' default the constructor named after it.
            Return Me.mName
        End Get
        Set(ByVal value As String)
            Me.mName = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    '---------------- General Properties ----------------

    <System.ComponentModel.Description("Chart Colors"), _
    CategoryAttribute("Chart"), _
    BrowsableAttribute(True)> _
    Public Property ChartColor() As cColorChart
        Get
            ' The chart color is created on first read when missing, so this getter does not
            ' return Nothing.
            If Me.mChartColor Is Nothing Then Me.mChartColor = New cColorChart

            Return Me.mChartColor
        End Get
        Set(ByVal value As cColorChart)
            Me.mChartColor = value
        End Set
    End Property

    ''' <summary>
    ''' The inch and pixel setters keep each other in step through sPixelsXPerInch: 0.05 inch at 96
    ''' gives 4.8 pixels, and setting 4.8 pixels gives back 0.05 inch.
    ''' </summary>
    <System.ComponentModel.Description("Band Summary Bar End Height"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property SummaryLineEndRadiusInches() As Single 'SummaryLine End Radius (End Handle on Band Bar)
        Get
            Return Me.mSummaryLineEndRadiusInches
        End Get
        Set(ByVal value As Single)
            Me.mSummaryLineEndRadiusInches = value
            Me.mSummaryLineEndRadiusPixels = value * sPixelsXPerInch
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Band Summary Bar End Height"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property SummaryLineEndRadiusPixels() As Single 'SummaryLine End Radius (Band Summary Bar End Height)
        Get
            Return Me.mSummaryLineEndRadiusPixels
        End Get
        Set(ByVal value As Single)
            Me.mSummaryLineEndRadiusPixels = value
            ' With the shared factor still 0, the inch value is left unchanged instead of dividing
            ' by zero.
            If sPixelsXPerInch > 0 Then
                Me.mSummaryLineEndRadiusInches = value / sPixelsXPerInch
            End If
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Band Summary Bar End Height"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property SummaryLineEndRadiusMM() As Single
        Get
            Return InchesToUnits(1, Me.mSummaryLineEndRadiusInches)
        End Get

    End Property

    ''' <summary>
    ''' The pixel copy comes from the shared X factor: 0.04 inch at 120 DPI is 4.8 pixels.
    ''' </summary>
    <System.ComponentModel.Description("Activity End Handle Height for Bar Style Activity"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskLineEndRadiusInches() As Single 'TaskLine End Radius (End Handle on Activity Bar)
        Get
            Return Me.mTaskLineEndRadiusInches
        End Get
        Set(ByVal value As Single)
            Me.mTaskLineEndRadiusInches = value
            Me.mTaskLineEndRadiusPixels = value * sPixelsXPerInch
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Activity End Handle Height for Bar Style Activity"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskLineEndRadiusPixels() As Single 'TaskLine End Radius (End Handle on Activity Bar)
        Get
            Return Me.mTaskLineEndRadiusPixels
        End Get
    End Property

    <System.ComponentModel.Description("Activity End Handle Height for Bar Style Activity"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskLineEndRadiusMM() As Single
        Get
            Return InchesToUnits(1, Me.mTaskLineEndRadiusInches)
        End Get

    End Property


    ''' <summary>
    ''' Converted with sPixelsXPerInch: 0.1 inch at 96 gives 9.6 pixels. UpdateTaskProperties
    ''' reassigns this property to refresh it.
    ''' </summary>
    <System.ComponentModel.Description("Activity Line Height for Bar Style Activity"), _
        CategoryAttribute("Activity"), _
        BrowsableAttribute(True)> _
    Public Property TaskLineHeightInches() As Single 'Height of the Activity Style Task when TaskStyle = Rectangle
        Get
            Return Me.mTaskLineHeightInches
        End Get
        Set(ByVal value As Single)
            Me.mTaskLineHeightInches = value
            Me.mTaskLineHeightPixels = value * sPixelsXPerInch
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Activity Line Height for Bar Style Activity"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskLineHeightPixels() As Single 'Height of the Activity Style Task when TaskStyle = Rectangle
        Get
            Return Me.mTaskLineHeightPixels
        End Get

    End Property

    <System.ComponentModel.Description("Activity Line Height for Bar Style Activity"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskLineHeightMM() As Single
        Get
            Return InchesToUnits(1, mTaskLineHeightInches)
        End Get
    End Property

    ''' <summary>
    ''' Called by OnDeserialized, SetDefaultValues and both copy methods, so each of them also sets
    ''' mChangesNotSaved; the copy methods clear it again afterwards.
    ''' </summary>
    <System.ComponentModel.Description("Band Summary Bar End Height "), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property BandSummaryBarEndHeightInches() As Single 'Height of the band line summary bar end
        Get
            Return Me.mBandSummaryBarEndHeightInches
        End Get
        Set(ByVal value As Single)
            Me.mBandSummaryBarEndHeightInches = value
            Me.mBandSummaryBarEndHeightPixels = value * sPixelsXPerInch
            Me.mBandSummaryBarEndHeightHalfPixels = Me.mBandSummaryBarEndHeightPixels / 2.0!
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Band Summary Bar End Height"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property BandSummaryBarEndHeightPixels() As Single 'Height of the band line summary bar end
        Get
            Return Me.mBandSummaryBarEndHeightPixels
        End Get

    End Property

    <System.ComponentModel.Description("Band Summary Bar End Height"), _
   CategoryAttribute("Band"), _
   BrowsableAttribute(True)> _
    Public ReadOnly Property BandSummaryBarEndHeightMM() As Single
        Get
            Return InchesToUnits(1, mBandSummaryBarEndHeightInches)
        End Get

    End Property

    ''' <summary>
    ''' Unlike UpdateTaskProperties, the setter's half value keeps the fraction: 9.6 pixels gives
    ''' 4.8.
    ''' </summary>
    <System.ComponentModel.Description("Band Summary Bar Half End Height"), _
   CategoryAttribute("Band"), _
   BrowsableAttribute(True)> _
   Public ReadOnly Property BandSummaryBarEndHeightHalfPixels() As Single
        Get
            Return Me.mBandSummaryBarEndHeightHalfPixels
        End Get
    End Property
    '...........The next four need to be expanded to change property file in case height is changed......................

    <System.ComponentModel.Description("Activity Height for Rectangle Style Activity"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskRectangleHeightInches() As Single 'Height of the Activity Style Task when TaskStyle = Rectangle
        Get
            Return Me.mTaskRectangleHeightInches
        End Get
        Set(ByVal value As Single)
            ' Under the Rectangle style the selection height follows, clamped to 0.04 to 2 inches
            ' by its setter: 0.25 inch at 96 DPI gives 24 pixels for both.
            Me.mTaskRectangleHeightInches = value
            Me.mTaskRectangleHeightPixels = value * sPixelsXPerInch
            Me.mChangesNotSaved = True
            If Me.mTaskBarStyle = DalreliaGeneral.eTaskBarStyle.Rectangle Then
                Me.TaskSelectionHeightInches = value
            End If
        End Set
    End Property

    <System.ComponentModel.Description("Activity Height for Rectangle Style Activity"), _
    CategoryAttribute("Activity"), _
   BrowsableAttribute(True)> _
    Public ReadOnly Property TaskRectangleHeightPixels() As Single 'Height of the Activity Style Task when TaskStyle = Rectangle
        Get
            Return Me.mTaskRectangleHeightPixels
        End Get
    End Property

    <System.ComponentModel.Description("Activity Height for Rectangle Style Activity"), _
   CategoryAttribute("Activity"), _
   BrowsableAttribute(True)> _
    Public ReadOnly Property TaskRectangleHeightMM() As Single 'Height of the Activity Style Task when TaskStyle = Rectangle
        Get
            Return InchesToUnits(1, mTaskRectangleHeightInches)
        End Get

    End Property


    ''' <summary>
    ''' Replacing the style object does not rebuild the pens. UpdatePensAndBrushes clones the new
    ''' style's pen for the normal task pen and takes its width for the other task pens.
    ''' </summary>
    <System.ComponentModel.Description("Activity Bar Line Style"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskLineStyle() As cLineStyle
        Get
            Return Me.mTaskBarLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            Me.mTaskBarLineStyle = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Activity Progress Line Style"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskLineProgressStyle() As cLineStyle
        Get
            Return Me.mTaskBarProgressLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            Me.mTaskBarProgressLineStyle = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' The setter converts pixels back to inches for the line style, which then sets its own pixel
    ''' width: 6 pixels at 96 DPI stores 0.0625 inch. With the shared factor still 0, only the
    ''' unsaved flag changes.
    ''' </summary>
    <System.ComponentModel.Description("Activity Bar Width"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskLineWidthPixels() As Single 'Width of the Activity Bar
        Get

            Return Me.mTaskBarLineStyle.LineWidthPixels
        End Get
        Set(ByVal value As Single)
            If sPixelsXPerInch > 0 Then
                Me.mTaskBarLineStyle.SetLineWidthInches(value / sPixelsXPerInch, sPixelsXPerInch)
            End If
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Activity Bar Width"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskLineWidthMM() As Single 'Width of the Activity Bar
        Get
            Return InchesToUnits(1, mTaskBarLineStyle.LineWidthInches)
        End Get

    End Property

    ''' <summary>
    ''' Works like TaskLineWidthPixels, but on the progress line style; the progress pen picks up
    ''' the new width on the next pen update.
    ''' </summary>
    <System.ComponentModel.Description("Activity Progress Bar Width"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public Property TaskLineProgressWidthPixels() As Single 'Width of the Activity Progress Bar 
        Get
            Return Me.mTaskBarProgressLineStyle.LineWidthPixels
        End Get
        Set(ByVal value As Single)
            If sPixelsXPerInch > 0 Then
                Me.mTaskBarProgressLineStyle.SetLineWidthInches(value / sPixelsXPerInch, sPixelsXPerInch)
            End If
            Me.mChangesNotSaved = True
        End Set
    End Property
    <System.ComponentModel.Description("Activity Progress Bar Width"), _
    CategoryAttribute("Activity"), _
    BrowsableAttribute(True)> _
    Public ReadOnly Property TaskLineProgressWidthMM() As Single 'Width of the Activity Progress Bar 
        Get
            Return InchesToUnits(1, Me.mTaskBarProgressLineStyle.LineWidthInches)
        End Get
    End Property

    ''' <summary>
    ''' The three band style setters replace the style objects but not the band pens, which are
    ''' recloned on the next UpdatePensAndBrushes.
    ''' </summary>
    <System.ComponentModel.Description("Band Summary Bar Line Style"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property BandSummaryBarLineStyle() As cLineStyle
        Get
            Return Me.mBandSummaryBarLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            Me.mBandSummaryBarLineStyle = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Band Summary Bar End Line Style"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property BandSummaryBarEndLineStyle() As cLineStyle
        Get
            Return Me.mBandSummaryBarEndLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            Me.mBandSummaryBarEndLineStyle = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Band Summary Bar to Parent Band Line Style"), _
    CategoryAttribute("Band"), _
    BrowsableAttribute(True)> _
    Public Property BandSummaryBarToParentLineStyle() As cLineStyle
        Get
            Return Me.mBandSummaryBarToParentLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            Me.mBandSummaryBarToParentLineStyle = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' The getter derives pixels from inches with the current shared factor rather than the stored
    ''' pixel field; with the constructor's 0.5 inch at 96 DPI it returns 48.
    ''' </summary>
    <System.ComponentModel.Description("Minimum width for a note's rectangle box"), _
    CategoryAttribute("GeneralNote"), _
    BrowsableAttribute(True)> _
    Public Property DisplayNoteMinWidthPixels() As Single 'Minimum width for a note's rectangle box
        Get
            Return Me.mDisplayNoteMinWidthInches * sPixelsXPerInch
        End Get
        Set(ByVal value As Single)
            Me.mDisplayNoteMinWidthPixels = value
            If sPixelsXPerInch > 0 Then
                Me.mDisplayNoteMinWidthInches = value / sPixelsXPerInch
            End If
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Minimum width for a note's rectangle box"), _
   CategoryAttribute("GeneralNote"), _
   BrowsableAttribute(True)> _
    Public ReadOnly Property DisplayNoteMinWidthMM() As Single 'Minimum width for a note's rectangle box
        Get
            Return InchesToUnits(1, mDisplayNoteMinWidthInches)
        End Get
    End Property

    ''' <summary>
    ''' The hours per day and hours per week are independent values; 8 and 40 are the constructor
    ''' defaults, and nothing here keeps them consistent.
    ''' </summary>
    <System.ComponentModel.Description("Work Hours Per Day"), _
    CategoryAttribute("Calendar"), _
    BrowsableAttribute(True)> _
    Public Property WorkHoursPerDay() As Double
        Get
            Return Me.mWorkHoursPerDay
        End Get
        Set(ByVal value As Double)
            Me.mWorkHoursPerDay = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    <System.ComponentModel.Description("Work Hours Per Week"), _
    CategoryAttribute("Calendar"), _
    BrowsableAttribute(True)> _
    Public Property WorkHoursPerWeek() As Double
        Get
            Return Me.mWorkHoursPerWeek
        End Get
        Set(ByVal value As Double)
            Me.mWorkHoursPerWeek = value
            Me.mChangesNotSaved = True
        End Set
    End Property

#Region "Project Variables"
    ''' <summary>
    ''' Maps the import type code to a file filter. Codes 0 and 3, and any unknown value, give
    ''' *.mdb; 1 gives *.mpp; 2 gives *.p3; and 4 gives *.xls. It does not read mProjectFileType,
    ''' which is saved separately.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ProjectFileType() As String
        Get
            Select Case Me.mImportFileType
                Case 0
                    Return "*.mdb"
                Case 1
                    Return "*.mpp"
                Case 2
                    Return "*.p3"
                Case 3
                    Return "*.mdb"
                Case 4
                    Return "*.xls"
                Case Else
                    Return "*.mdb"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' True only for import type 2, the same code that gives *.p3 above.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property P3Project() As Boolean
        Get
            If mImportFileType = 2 Then Return True Else Return False
        End Get

    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property DalreliaTasks() As Boolean
        Get
            Return Me.mDalreliaTasks
        End Get
        Set(ByVal value As Boolean)
            Me.mDalreliaTasks = value
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Renaming also renames the owning project. When the project has a chart form, it is retitled
    ''' as P:, the set ID, a space, the name, a dash and the project ID, for example P:3 Plan-12. A
    ''' Nothing value skips both steps; any other value needs mProject attached.
    ''' </summary>
    <System.ComponentModel.Description("DalreLia Project Name"), _
    CategoryAttribute("Misc"), _
    BrowsableAttribute(True)> _
    Public Property DalreliaProjectName() As String
        Get
            Return Me.mProjectName
        End Get
        Set(ByVal value As String)
            Me.mProjectName = value
            If Not Me.mProjectName Is Nothing Then
                If Not Me.mProject.ofChart Is Nothing Then
                    Me.mProject.ofChart.Text = "P:" & Me.mID.ToString & " " & Me.mProjectName & "-" & Me.mProject.ID
                End If
                Me.mProject.Name = Me.mProjectName
            End If
            Me.mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Stored as Integer but exposed as Short; CShort throws OverflowException above 32767. The
    ''' constructor default is 2.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property RowsBetweenBandLines() As Short
        Get
            Return CShort(Me.mRowsBetweenBandLines)
        End Get
        Set(ByVal value As Short)
            Me.mRowsBetweenBandLines = value
            Me.mChangesNotSaved = True
        End Set
    End Property
#End Region 'Project Variables ======================================================================================

#End Region ' Properties


End Class ' cProperties
