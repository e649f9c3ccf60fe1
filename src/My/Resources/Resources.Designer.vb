Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Dalrelia.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property AddBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AddBandRows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddBandRows", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AddSubBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddSubBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AllowStartedTaskMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AllowStartedTaskMove", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AutoSaveFlashOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoSaveFlashOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AutoSaveFlashOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoSaveFlashOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AutoSaveFlashOn2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoSaveFlashOn2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Band() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Band", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Band1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Band1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Band16v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Band16v2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandAndSubBandHide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandAndSubBandHide", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandCheckIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandCheckIn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandCheckOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandCheckOut", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandDisplayBarToParent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandDisplayBarToParent", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandDisplayNames() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandDisplayNames", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandDisplayNumbers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandDisplayNumbers", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandDisplayWbsId() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandDisplayWbsId", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandHiddenBoundary() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandHiddenBoundary", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandHide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandHide", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandHideCompleted() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandHideCompleted", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevel9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevel9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandMaxLevelAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandMaxLevelAll", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandRowBackgroundStripes16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandRowBackgroundStripes16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandSearchv2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandSearchv2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandSubBands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandSubBands", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BandSummaryTaskBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BandSummaryTaskBackground", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Calculator() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calculator", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Calendar_scheduleHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calendar_scheduleHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalendarAddToRow() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("CalendarAddToRow", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CalendarAddToRow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalendarAddToRow1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalendarHoliday() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalendarHoliday", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalendarRemoveFromRow2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalendarRemoveFromRow2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalendarWorkDay3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalendarWorkDay3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalenderRemoveFromRow() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("CalenderRemoveFromRow", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CalLt48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalLt48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalRt48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CalRt48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dalrelia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dalrelia", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dalrelia1x1Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dalrelia1x1Logo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DalreliaAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DalreliaAll", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DalreliaBand16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DalreliaBand16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DalreliaBand161() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DalreliaBand161", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DalreliaLogo01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DalreliaLogo01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DalreliaSplash02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DalreliaSplash02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ChangeBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChangeBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ChartNoteDisplay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartNoteDisplay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Clone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Clone", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Computer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Computer", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CopyHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CopyHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CostAccounting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CostAccounting", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CreateBandRow16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CreateBandRow16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CreateSubBand16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CreateSubBand16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CutHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CutHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DayLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DayLock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteEmptyRows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DeleteEmptyRows", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DeleteHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayActualCost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayActualCost", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayBandNamesOnRows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayBandNamesOnRows", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayBandSummaryTasks16v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayBandSummaryTasks16v2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayChartRowNumbers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayChartRowNumbers", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayChartRowNumbers1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayChartRowNumbers1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayCompletedTasks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayCompletedTasks", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayEarnedValue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayEarnedValue", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayMarkerLineAnchorLines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayMarkerLineAnchorLines", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayMilestoneTasks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayMilestoneTasks", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayPlannedValue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayPlannedValue", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayResouceNamesUnder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayResouceNamesUnder", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayResourceNamesRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayResourceNamesRight", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTaskName() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTaskName", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTaskNumbers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTaskNumbers", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTaskNumbers1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTaskNumbers1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTaskProgress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTaskProgress", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTaskProgress1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTaskProgress1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTotalFloat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTotalFloat", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DisplayTotalFloat1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisplayTotalFloat1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EarlyStartDisplayAccept() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EarlyStartDisplayAccept", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit_RedoHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit_RedoHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit_UndoHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit_UndoHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EditTaskNameOnKeyPress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EditTaskNameOnKeyPress", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fence() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fence", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FenceInside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FenceInside", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FenceOutside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FenceOutside", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FillDownHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FillDownHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FillUpHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FillUpHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FontColor2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontColor2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FontHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ForcePredIntegrity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ForcePredIntegrity", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ForcePredIntegrity1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ForcePredIntegrity1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ForceSuccIntegrity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ForceSuccIntegrity", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ForceSuccIntegrity1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ForceSuccIntegrity1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HideActivities() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HideActivities", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HideEmptyRows2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HideEmptyRows2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HideSaturdays() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HideSaturdays", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HideSaturdays2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HideSaturdays2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HighlightSelectedBandsSubBands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HighlightSelectedBandsSubBands", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ImpactedTasksClear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImpactedTasksClear", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Journal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Journal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Key() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Key", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LateStartDisplayAccept() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LateStartDisplayAccept", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkFreeSlackDisplayLimit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkFreeSlackDisplayLimit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkLinesV3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkLinesV3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkLinesV31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkLinesV31", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkLinesViewAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkLinesViewAll", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkLinesViewExitingBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkLinesViewExitingBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkLinesViewInBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkLinesViewInBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkStypeSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkStypeSS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeFF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeFF16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeFF16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeFS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeFS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeFS16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeFS16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeSF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeSF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeSF16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeSF16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LinkTypeSS16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LinkTypeSS16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LockStartedTasks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LockStartedTasks", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MaintainPredIntegrity16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MaintainPredIntegrity16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MaintainSuccIntegrity16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MaintainSuccIntegrity16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MileStone2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MileStone2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Minus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MinusSm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MinusSm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Monitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Monitor", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Monitor1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Monitor1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoveBand() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveBand", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveBandHorz1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveBandHorz1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveBandLocked1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveBandLocked1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveBandVert1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveBandVert1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveTask() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTask", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoveTask1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTask1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveTaskHorz() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTaskHorz", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoveTaskHorz1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTaskHorz1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveTaskLocked() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTaskLocked", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoveTaskLocked1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTaskLocked1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveTaskVert() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTaskVert", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoveTaskVert1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveTaskVert1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MoveText() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveText", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoveText1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MoveText1", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property MultiLineText() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MultiLineText", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewDocumentHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewDocumentHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewFolderHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewFolderHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoHol16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoHol16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoSat16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoSat16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoStartFinishOnNonWorkday() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoStartFinishOnNonWorkday", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoSun16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoSun16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NOTE09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NOTE09", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoteBandDisplay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteBandDisplay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoteBandDisplay1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteBandDisplay1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoteEditModification() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteEditModification", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoteEditModification1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteEditModification1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoteModificationEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteModificationEdit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NotesChart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NotesChart", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoteTaskDisplay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteTaskDisplay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OnTaskMoveMaintainDuration() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OnTaskMoveMaintainDuration", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OnTaskMoveMaintainDuration1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OnTaskMoveMaintainDuration1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenSelectedItemHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenSelectedItemHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PasteBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PasteBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PasteHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PasteHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PasteTask() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PasteTask", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Plus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PlusSm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PlusSm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintPreviewHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintPreviewHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintSetupHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintSetupHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintZoneCopy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintZoneCopy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintZoneHide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintZoneHide", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintZonePaste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintZonePaste", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintZoneShow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintZoneShow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProgressClear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProgressClear", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProgressUpdateDisplay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProgressUpdateDisplay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProjectEndLine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProjectEndLine", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProjectStartLine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProjectStartLine", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesBand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesBand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesBand2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesBand2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesHS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesHS1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesMileStone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesMileStone", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesName() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesName", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesTask() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesTask", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesTask2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertiesTask2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertyClass() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PropertyClass", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProtectFormHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProtectFormHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PushpinHS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PushpinHS1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PushpinHS2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PushpinHS2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Resource() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Resource", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceDisplay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ResourceDisplay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceGraph() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ResourceGraph", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ResourceSearch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResourceSummary() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ResourceSummary", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RichNote() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RichNote", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RightArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RightArrow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowDelete3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowDelete3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowDelete31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowDelete31", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowDeleteAllBelow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowDeleteAllBelow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowHeight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowHeight", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowInsert1Row() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowInsert1Row", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowInsert2Row() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowInsert2Row", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowInsert3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowInsert3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowInsert3Row() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowInsert3Row", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowInsert4Row() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowInsert4Row", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowInsert5Row() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowInsert5Row", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RowLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RowLock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RtArrowBlack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RtArrowBlack", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("saveHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SearchAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SearchAll", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ShadowProjectClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShadowProjectClose", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ShadowProjectOpen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShadowProjectOpen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ShowTaskLinks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShowTaskLinks", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ShowTaskLinks1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShowTaskLinks1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToDay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToDay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToHour() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToHour", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToMinute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToMinute", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToMonth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToMonth", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToQuarter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToQuarter", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToSecond() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToSecond", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToWeek() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToWeek", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapToYear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SnapToYear", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ssMainCommand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ssMainCommand", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TableHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TableHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TableHS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TableHS1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskBarStyleRectangle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskBarStyleRectangle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskBarStyleRound() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskBarStyleRound", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskBarStyleSqRnd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskBarStyleSqRnd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskbarStyleSquare() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskbarStyleSquare", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskColors", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskDisplayActivityID() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDisplayActivityID", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskDisplayActivityID1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDisplayActivityID1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskDisplayActivityID2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDisplayActivityID2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskDisplayNames() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDisplayNames", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskDisplayNumbers() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDisplayNumbers", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskDurationType() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskDurationType", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskHiddenWorkDays() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskHiddenWorkDays", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskHideCompleted() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskHideCompleted", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskHideSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskHideSelected", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskHideUnselected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskHideUnselected", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskLine16v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskLine16v2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskLock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskModified() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskModified", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskNameEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskNameEdit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskNoPreds() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskNoPreds", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskNoSuccs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskNoSuccs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskProgress16v1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskProgress16v1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskProgress16v11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskProgress16v11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSearch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskSearchv2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSearchv2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskShadow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskShadow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskShadow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskShadow1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TaskSplit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskSplit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TextBoxAttach() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TextBoxAttach", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TextBoxDetach() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TextBoxDetach", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TextboxHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TextboxHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TextboxHS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TextboxHS1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property users() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("users", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ViewFit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewFit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ViewNext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewNext", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ViewPrevious() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewPrevious", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ViewsDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewsDelete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WarningHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WarningHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZoomWindow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomWindow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
