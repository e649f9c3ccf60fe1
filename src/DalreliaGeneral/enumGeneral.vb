' Named integer codes shared across the program: opening and closing record markers for the saved
' file, scheduling constraints and link types, length and time units, drawing and alignment
' choices, import and export field mappings, and resource cost, accrual and role settings. A
' member without an explicit value is one more than the member before it, so inserting or
' reordering a member renumbers everything after it. Many enums add alias members equal to earlier
' ones, and several take their values from another enum, so they stay in step when the base list
' changes. An unset field of any of these types holds 0, which is not always a member.
Namespace DalreliaGeneral
    ''' <summary>
    ''' Four edges numbered 0 to 3: left and right first, then top and bottom.
    ''' </summary>
    Public Enum eBoundary As Integer
        LeftEdge
        RightEdge
        TopEdge
        BottomEdge
    End Enum
    ''' <summary>
    ''' Undefined is 0, so a new or unset row type reads as Undefined rather than Band.
    ''' </summary>
    Public Enum eRowType As Integer
        Undefined
        Band
        BandRow
    End Enum
    ''' <summary>
    ''' Opening code of each record kind. Counting starts at &amp;H1, so values run from 1
    ''' (recProject) to 90 (recSearchWBSCriteria), 0 names no record, and every code is below 256.
    ''' Each member must keep the same position as its namesake in eEndRecordType, because the two
    ''' lists pair up only while they keep the same order.
    ''' </summary>
    Public Enum eRecordType As Integer
        recProject = &H1
        recProperties
        recRow
        recRowCollection
        recPropertiesRow
        recBand
        recBandCollection
        recPropertiesBand
        recTask
        recTaskCollection
        recPropertiesTask
        recPropertiesMileStone
        recLink
        recLinkCollection
        recPropertiesLink
        recMarkerLine
        recMarkerLineCollection
        recPropertiesMarkerLine
        recTextBox
        recTextBoxCollection
        recPropertiesTextBox
        recPropertiesRichText
        recPropertiesChart
        recPropertiesCollection
        recLineStyle
        recCalendarDay
        recPropertiesDay
        recProjectSpan
        recPropertiesCalendar
        recCalendarCollection
        recHiddenDays
        recString
        recHoliday
        recHolidayCollection
        recWorkTimeBlock
        recWorkTimeBlockCollection
        recWorkDayTimes
        recWorkDayTimesCollection
        recNoWorkDay
        recNoWorkDayCollection
        recToolBar
        recPropertiesToolBars
        recToolBarCollection
        recPrintZone
        recPrintZoneCollection
        recHeaderFooter
        recPrinterSettings
        recPrinterPageSettings
        recResource
        recResourceCollection
        recResourceCategory
        recResourceCategoryCollection
        recDimensionTime
        recChartColor
        recPrintColor
        recResourceAssignedDay
        recResourceAssignedDaysCollection
        recResourceAssignedTask
        recResourceAssignedTaskCollection
        recUserForProject
        recUserForProjectCollection
        recUserOfBand
        recUserOfBandCollection
        recCalendar
        recCalendars
        recImage
        recImages
        recActivitySearchCode
        recActivitySearchCodes
        recDalreliaProjectSettings
        recProjectSpanSettings
        recPropertiesAccounting
        recActualCost
        recActualCostCollection
        recDataGridViewSettings
        recDialogSettings
        recPlannedValue
        recPlannedValueCollection
        recSplitContainerSettings
        recResourceAssignment
        recResourceAssignmentCollection
        recSearchCriteriaCollection
        recSearchActNumberCriteria
        recSearchActNameCriteria
        recSearchActClassCriteria
        recSearchActIDCriteria
        recSearchActCodeCriteria
        recSearchBandNameCriteria
        recSearchResourceNameCriteria
        recSearchWBSCriteria
    End Enum

    ''' <summary>
    ''' Closing code of each record kind, in the same order as eRecordType but starting at 1000, so
    ''' a closing code is always the opening code plus 999: recProject 1 closes with 1000,
    ''' recHiddenDays 31 with 1030, and recSearchWBSCriteria 90 with 1089. The ranges 1 to 90 and
    ''' 1000 to 1089 do not overlap, so a value alone tells which record it belongs to and whether
    ''' it opens or closes it. A new record kind has to be appended at the end of both lists.
    ''' </summary>
    Public Enum eEndRecordType As Integer
        recProject = 1000
        recProperties
        recRow
        recRowCollection
        recPropertiesRow
        recBand
        recBandCollection
        recPropertiesBand
        recTask
        recTaskCollection
        recPropertiesTask
        recPropertiesMileStone
        recLink
        recLinkCollection
        recPropertiesLink
        recMarkerLine
        recMarkerLineCollection
        recPropertiesMarkerLine
        recTextBox
        recTextBoxCollection
        recPropertiesTextBox
        recPropertiesRichText
        recPropertiesChart
        recPropertiesCollection
        recLineStyle
        recCalendarDay
        recPropertiesDay
        recProjectSpan
        recPropertiesCalendar
        recCalendarCollection
        recHiddenDays
        recString
        recHoliday
        recHolidayCollection
        recWorkTimeBlock
        recWorkTimeBlockCollection
        recWorkDayTimes
        recWorkDayTimesCollection
        recNoWorkDay
        recNoWorkDayCollection
        recToolBar
        recPropertiesToolBars
        recToolBarCollection
        recPrintZone
        recPrintZoneCollection
        recHeaderFooter
        recPrinterSettings
        recPrinterPageSettings
        recResource
        recResourceCollection
        recResourceCategory
        recResourceCategoryCollection
        recDimensionTime
        recChartColor
        recPrintColor
        recResourceAssignedDay
        recResourceAssignedDaysCollection
        recResourceAssignedTask
        recResourceAssignedTaskCollection
        recUserForProject
        recUserForProjectCollection
        recUserOfBand
        recUserOfBandCollection
        recCalendar
        recCalendars
        recImage
        recImages
        recActivitySearchCode
        recActivitySearchCodes
        recDalreliaProjectSettings
        recProjectSpanSettings
        recPropertiesAccounting
        recActualCost
        recActualCostCollection
        recDataGridViewSettings
        recDialogSettings
        recPlannedValue
        recPlannedValueCollection
        recSplitContainerSettings
        recResourceAssignment
        recResourceAssignmentCollection
        recSearchCriteriaCollection
        recSearchActNumberCriteria
        recSearchActNameCriteria
        recSearchActClassCriteria
        recSearchActIDCriteria
        recSearchActCodeCriteria
        recSearchBandNameCriteria
        recSearchResourceNameCriteria
        recSearchWBSCriteria
    End Enum
    ''' <summary>
    ''' Dalrelia is 0, so an unset field of this type reads as the native format.
    ''' </summary>
    Public Enum eFileType As Integer
        Dalrelia
        MSPmpp
        P3Win
        MSPmdb
        ExcelSht
    End Enum
    ''' <summary>
    ''' Task is 0 and Band is 1, so an unset method reads as Task.
    ''' </summary>
    Public Enum eAccountingMethod As Integer
        Task
        Band
    End Enum
    ''' <summary>
    ''' The eight constraints are numbered 0 to 7: as-soon and as-late first, then the must, start
    ''' and finish limits. eConstraintType copies these values, so a change here renumbers both
    ''' enums together.
    ''' </summary>
    Public Enum eConstrainType As Integer
        AsSoonAsPossible
        AsLateAsPossible
        MustStartOn
        MustFinishOn
        StartNoEarlierThan
        StartNoLaterThan
        FinishNoEarlierThan
        FinishNoLaterThan
    End Enum
    ''' <summary>
    ''' The constraint codes of eConstrainType under the short names the task code uses (ASAP, ALAP,
    ''' CMSO...). Each member has the eConstrainType value of the same meaning, so the stored
    ''' constraint ID (0-ASAP to 7-FNLT) stays the same.
    ''' </summary>
    Public Enum eConstraintType As Integer
        ASAP = eConstrainType.AsSoonAsPossible
        ALAP = eConstrainType.AsLateAsPossible
        MustStartOn = eConstrainType.MustStartOn
        MustFinishOn = eConstrainType.MustFinishOn
        StartNoEarlierThan = eConstrainType.StartNoEarlierThan
        StartNoLaterThan = eConstrainType.StartNoLaterThan
        FinishNoEarlierThan = eConstrainType.FinishNoEarlierThan
        FinishNoLaterThan = eConstrainType.FinishNoLaterThan
        ''' <summary>
        ''' A second set of names for the same eight values, so every value from 0 to 7 has two
        ''' names. Converting a value to text with ToString may return either name, so code should
        ''' compare values rather than names.
        ''' </summary>
        CASAP = eConstrainType.AsSoonAsPossible
        CALAP = eConstrainType.AsLateAsPossible
        CMSO = eConstrainType.MustStartOn
        CMFO = eConstrainType.MustFinishOn
        CSNET = eConstrainType.StartNoEarlierThan
        CSNLT = eConstrainType.StartNoLaterThan
        CFNET = eConstrainType.FinishNoEarlierThan
        CFNLT = eConstrainType.FinishNoLaterThan
    End Enum
    ''' <summary>
    ''' Day is 0; the others name the first day of a week, month, quarter or year, in order of
    ''' growing period length.
    ''' </summary>
    Public Enum eDayType As Integer
        Day
        FirstDayOfWeek
        FirstDayOfMonth
        FirstDayOfQuarter
        FirstDayOfYear
    End Enum
    ''' <summary>
    ''' NoSort is -1 so that the real sorts can start at 0. As a result, an unset sort field reads
    ''' as DateSort, not NoSort.
    ''' </summary>
    Public Enum eSortOrder As Integer
        NoSort = -1
        DateSort = 0
        IdSort
        CriticalSort
        OutlineLevelSort
        OutlineNumberSort
        ActivityCodeSort
        BandIDSort
    End Enum
    ''' <summary>
    ''' The numeric type of a dimension: 0 Integer, 1 Single, 2 Double.
    ''' </summary>
    Public Enum eDimension As Integer
        TypeInteger
        TypeSingle
        TypeDouble
    End Enum
    ''' <summary>
    ''' SpanFromImportFile is 0, the value of an unset field.
    ''' </summary>
    Public Enum eDrawingCalendar As Integer
        SpanFromImportFile
        SpanSpecified
    End Enum
    Public Enum eDurationType As Integer
        WorkTime
        SpanTime
    End Enum
    ''' <summary>
    ''' Numbering starts at 1 (PlannedValue 1, EarnedValue 2, ActualCost 3), so 0, the unset value,
    ''' names no accounting value.
    ''' </summary>
    Public Enum eTaskDisplayAccountingValue As Integer
        PlannedValue = 1
        EarnedValue
        ActualCost
    End Enum
    ''' <summary>
    ''' Property pages are numbered in declaration order, from 0 (General) to 7 (DisplayResource).
    ''' </summary>
    Public Enum ePropertyPage As Integer
        General
        DisplayCalendar
        DisplayChart
        DisplayBand
        DisplayTask
        DisplayLink
        DisplayNotes
        DisplayResource
    End Enum
    ''' <summary>
    ''' Base length units: inches 0, mm 1, pixels 2. Millimeters is a second name for 1, and
    ''' DisplayUnitsType, MeasurementType, eUnitOfMeasure and eMeasurementSystem all take their
    ''' values from here.
    ''' </summary>
    Public Enum eUnitsLinear As Integer
        inches
        mm
        pixels
        Millimeters = mm
    End Enum
    ''' <summary>
    ''' The units of InchesToUnits and UnitsToInches, with the eUnitsLinear values: the *MM
    ''' properties pass 1 for millimetres.
    ''' </summary>
    Public Enum DisplayUnitsType As Integer
        Inches = eUnitsLinear.inches
        Millimeters = eUnitsLinear.mm
        Pixels = eUnitsLinear.pixels
    End Enum
    ''' <summary>
    ''' Chart measurement units; eMM is the eUnitsLinear millimetre value.
    ''' </summary>
    Public Enum MeasurementType As Integer
        eMM = eUnitsLinear.mm
    End Enum
    ''' <summary>
    ''' Metric measures in millimetres, the eUnitsLinear value.
    ''' </summary>
    Public Enum eUnitOfMeasure As Integer
        Metric = eUnitsLinear.mm
    End Enum
    ''' <summary>
    ''' The measurement system of the display and print units (cProperties.UnitsDisplay and
    ''' UnitsPrint, stored in the file): US standard measures in inches, the eUnitsLinear value 0.
    ''' </summary>
    Public Enum eMeasurementSystem As Integer
        USStandard = eUnitsLinear.inches
    End Enum
    ''' <summary>
    ''' Time units numbered 0 to 11. Up to WorkDays, each plain unit is even and its work-time form
    ''' is the next odd value (Hours 4 and WorkHours 5; Days 6 and WorkDays 7). Weeks5d 8, Weeks7d
    ''' 9, Months 10 and Years 11 have no work-time twin. The alias members below add no new values.
    ''' </summary>
    Public Enum eUnitsTime As Integer
        Seconds
        WorkSeconds
        Minutes
        WorkMinutes
        Hours
        WorkHours
        Days
        WorkDays
        Weeks5d
        Weeks7d
        Months
        Years
        ''' <summary>
        ''' Plain units are elapsed time, so the Elapsed names take the plain values; a 7-day day
        ''' is a calendar day and a 5-day day a work day.
        ''' </summary>
        SecondsElapsed = Seconds
        MinutesElapsed = Minutes
        HoursElapsed = Hours
        DaysElapsed = Days
        Days7d = Days
        Days5d = WorkDays
        ''' <summary>
        ''' Names of the four units after WorkDays as WorkTimeBetween uses them: it divides work
        ''' days by 5, 7, 30 and 365 for them, the Weeks5d, Weeks7d, Months and Years factors.
        ''' </summary>
        Weeks = Weeks5d
        WorkWeeks = Weeks7d
        CalendarWeeks = Months
        CalendarMonths = Years
    End Enum
    ''' <summary>
    ''' Time units of cProperties.UnitsDurationTime and UnitsRelationshipTime (stored in the file),
    ''' with the eUnitsTime values.
    ''' </summary>
    Public Enum UnitsTime As Integer
        ''' <summary>
        ''' eUnitsDays is 6, the eUnitsTime Days value, and it is the only unit named in this enum.
        ''' </summary>
        eUnitsDays = eUnitsTime.Days
    End Enum
    ''' <summary>
    ''' The units cRelationship.Lag and FreeSlack convert to, with the eUnitsTime values.
    ''' </summary>
    Public Enum eDurationUnits As Integer
        ''' <summary>
        ''' Only the plain units are named, so the values are not contiguous: 0, 2, 4, 6, then 8 to
        ''' 11. A work-unit value such as 5 (WorkHours) cast to this type matches no member.
        ''' </summary>
        Seconds = eUnitsTime.Seconds
        Minutes = eUnitsTime.Minutes
        Hours = eUnitsTime.Hours
        Days = eUnitsTime.Days
        Weeks5d = eUnitsTime.Weeks5d
        Weeks7d = eUnitsTime.Weeks7d
        Months = eUnitsTime.Months
        Years = eUnitsTime.Years
    End Enum
    ''' <summary>
    ''' Bar styles run from 0 (Rectangle) to 4 (LineVertLine). The alias names map onto these five
    ''' values and add none.
    ''' </summary>
    Public Enum eTaskBarStyle As Integer
        Rectangle
        LineSquare
        LineCircle
        LineSquareCircle
        LineVertLine
        ''' <summary>
        ''' Names by the bar drawn: Linear draws DrawLineCircleTaskBar.
        ''' </summary>
        Rectangular = Rectangle
        Linear = LineCircle
        LinearSquare = LineSquare
        LinearSquareCircle = LineSquareCircle
    End Enum
    Public Enum eTaskNumberFormat As Integer
        Dalrelia
        Primavera
        MSProject
    End Enum
    ''' <summary>
    ''' Twelve alignments in four groups of three. Within every group the order is left, center,
    ''' right, so value Mod 3 gives the horizontal position (0 left, 1 center, 2 right):
    ''' AlignTopRight is 11, and 11 Mod 3 is 2. The first group (0 to 2) carries no vertical
    ''' position; bottom is 3 to 5, center 6 to 8 and top 9 to 11.
    ''' </summary>
    Public Enum eTextAlignment As Integer
        AlignLeft
        AlignCenter
        AlignRight

        AlignBottomLeft
        AlignBottomCenter
        AlignBottomRight

        AlignCenterLeft
        AlignCenterCenter
        AlignCenterRight

        AlignTopLeft
        AlignTopCenter
        AlignTopRight
    End Enum

    ''' <summary>
    ''' Solid through Custom (0 to 5) carry the same numbers as System.Drawing.Drawing2D.DashStyle;
    ''' Hatch (6) has no counterpart there.
    ''' </summary>
    Public Enum eLineStyleType As Integer
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
        Custom
        Hatch
    End Enum
    ''' <summary>
    ''' Available is 0, so an unset status reads as Available.
    ''' </summary>
    Public Enum ePathStatus As Integer
        Available
        TaskLine
        PredLine
        TestLine
    End Enum
    ''' <summary>
    ''' Eight directions numbered 1 to 8 clockwise from straight up, each 45 degrees from the next,
    ''' so 0 names no direction. The opposite of a direction is 4 away (UpStraight 1 and
    ''' DownStraight 5, LevelRight 3 and LevelLeft 7), so (d + 3) Mod 8 + 1 turns d around: UpLeft 8
    ''' gives 11 Mod 8 + 1, which is 4 (DownRight).
    ''' </summary>
    Public Enum ePathDirection As Integer
        UpStraight = 1
        UpRight
        LevelRight
        DownRight
        DownStraight
        DownLeft
        LevelLeft
        UpLeft
    End Enum
    ''' <summary>
    ''' Bit flags, each a distinct power of two, so one hit test can report several parts at once:
    ''' TaskBar Or EndHandle is 5, and (value And Link) &lt;&gt; 0 tests for a link. None (0) means
    ''' nothing was hit. Without a Flags attribute, ToString on a combined value such as 5 returns
    ''' the number, not the names.
    ''' </summary>
    Public Enum eContainsType As Integer
        None = 0
        TaskBar = 1
        StartHandle = 2
        EndHandle = 4
        TaskName = 8
        Link = 16
    End Enum
    ''' <summary>
    ''' Remove is -1 and AllLinks is 0; the other modes are single bits from 2 to 64. In a test with
    ''' And, AllLinks (0) never matches and Remove (-1) has every bit set, so both are told apart by
    ''' equality, not by And.
    ''' </summary>
    Public Enum eDisplayLinkMode As Integer
        Remove = -1
        AllLinks = 0
        AllLinksForBand = 2
        AllLinksInBand = 4
        AllLinksExitingBand = 8
        AllLinksFreeSlackLT = 16
        AllLinksFreeSlackGT = 32
        AllLinksForTask = 64
    End Enum
    ''' <summary>
    ''' The link display state cRelationship.DrawPredLine tests, with the eDisplayLinkMode values:
    ''' ThisBand draws links that touch the band, ThisBandStrictlyObserved links inside it,
    ''' PredAndSuccInSameRowIsDark links leaving it, Focused the links of one task.
    ''' </summary>
    Public Enum eDisplay As Integer
        All = eDisplayLinkMode.AllLinks
        ThisBand = eDisplayLinkMode.AllLinksForBand
        ThisBandStrictlyObserved = eDisplayLinkMode.AllLinksInBand
        PredAndSuccInSameRowIsDark = eDisplayLinkMode.AllLinksExitingBand
        Focused = eDisplayLinkMode.AllLinksForTask
    End Enum
    ''' <summary>
    ''' FinishToFinish is 0, so an unset relation reads as finish-to-finish, not as Unknown (4).
    ''' LinkTypeError is -1.
    ''' </summary>
    Public Enum eRelationType As Integer
        LinkTypeError = -1
        FinishToFinish
        FinishToStart
        StartToFinish
        StartToStart
        Unknown
    End Enum
    Public Enum eRelationUnits As Integer
        Minutes
        Days
    End Enum
    Public Enum eLinkEditType As Integer
        Predecessor
        Successor
    End Enum
    ''' <summary>
    ''' These units are listed in the opposite order from eRelationUnits. Here Days is 0, but there
    ''' Minutes is 0, so a value cast from one enum to the other changes meaning:
    ''' eRelationUnits.Days (1) reads here as Hours.
    ''' </summary>
    Public Enum eLinkLagDurationUnits As Integer
        Days
        Hours
        Minutes
    End Enum
    Public Enum eMileStoneDayLocation As Integer
        DayStart
        DayCenter
        DayEnd
        DayStartCoord = DayStart
        DayCenterCoord = DayCenter
        DayEndCoord = DayEnd
    End Enum

    ''' <summary>
    ''' Positions within a row, counted from the bottom: RowBottom 0, RowCenter 1, RowTop 2.
    ''' eShadowTaskDisplayLocation runs the other way, with RowTop 0 and RowBottom 1, so a value
    ''' cannot be cast from one to the other.
    ''' </summary>
    Public Enum eMileStoneRowLocation As Integer
        RowBottom
        RowCenter
        RowTop
        Bottom = RowBottom
        Center = RowCenter
        Top = RowTop
    End Enum

    Public Enum eMileStoneSymbolType As Integer
        Triangle
        Square
        Diamond
        Arrow
    End Enum
    ''' <summary>
    ''' Grouping fields: None 0, activity ID sub-fields 1 to 4, Description 5, and Code1 to Code6 as
    ''' 6 to 11. eP6GroupItem and eP3GroupItem use the same numbers for the same items. With no As
    ''' clause, the underlying type is Integer.
    ''' </summary>
    Public Enum eMSP07GroupItem
        None
        ActivityIDSubField1
        ActivityIDSubField2
        ActivityIDSubField3
        ActivityIDSubField4
        Description
        Code1
        Code2
        Code3
        Code4
        Code5
        Code6
    End Enum
    ''' <summary>
    ''' Plain duration units come in pairs starting at 1: each unit is odd and its elapsed form is
    ''' the next even value (Days 7, ElapsedDays 8), up to Percent 19, ElapsedPercent 20 and None
    ''' 21. Zero names no unit, and -2 and -1 are the estimated and invalid markers.
    ''' </summary>
    Public Enum eMSP07DurationUnits
        estimated = -2
        Invalid = -1
        Seconds = 1
        ElapsedSeconds
        Minutes
        ElapsedMinutes
        Hours
        ElapsedHours
        Days
        ElapsedDays
        Weeks
        ElapsedWeeks
        Months
        ElapsedMonths
        Quarters
        ElapsedQuarters
        Years
        ElapsedYears
        Decades
        ElapsedDecades
        Percent
        ElapsedPercent
        None
        ''' <summary>
        ''' Each estimated form is the plain value plus 32: Minutes 3 becomes 35, Days 7 becomes 39
        ''' and Months 11 becomes 43. Quarters, years and decades have no estimated form, which
        ''' leaves 45 to 50 unused.
        ''' </summary>
        EstimatedMinutes = 35
        EstimatedElapsedMinutes
        EstimatedHours
        EstimatedElapsedHours
        EstimatedDays
        EstimatedElapsedDays
        EstimatedWeeks
        EstimatedElapsedWeeks
        EstimatedMonths
        EstimatedElapsedMonths

        ''' <summary>
        ''' The same plus-32 rule applies here: Percent 19 and ElapsedPercent 20 become 51 and 52,
        ''' and None 21 becomes NoneEstimated 53.
        ''' </summary>
        EstimatedPercent = 51
        EstimatedElapsedPercent

        NoneEstimated = 53

        DaysEstimated = EstimatedDays
        HoursEstimated = EstimatedHours
        MinutesEstimated = EstimatedMinutes
        MonthsEstimated = EstimatedMonths
        WeeksEstimated = EstimatedWeeks
        ElapsedPercentage = ElapsedPercent
    End Enum
    Public Enum eMSP07XMLDataLocation As Integer
        None
        EmbeddedInActivitiesXMLFile
        SeparateXMLFile
        Undefined = None
    End Enum
    Public Enum eP6GroupItem
        None
        ActivityIDSubField1
        ActivityIDSubField2
        ActivityIDSubField3
        ActivityIDSubField4
        Description
        Code1
        Code2
        Code3
        Code4
        Code5
        Code6
        Field1 = ActivityIDSubField1
        Field2 = ActivityIDSubField2
        Field3 = ActivityIDSubField3
        Field4 = ActivityIDSubField4
        ActivityDescription = Description
    End Enum
    ''' <summary>
    ''' Account ID mapping modes numbered 0 to 4, with the same numbers as eP3ImportMapAccountID.
    ''' </summary>
    Public Enum eP6ImportMapAccountID
        Variable
        FixedRight
        FixedLeft
        FromRight
        FromLeft
    End Enum
    Public Enum eP6XMLDataLocation As Integer
        None
        EmbeddedInActivitiesXMLFile
        SeparateXMLFile
        NotDefined = None
    End Enum
    ''' <summary>
    ''' 0 takes the whole activity ID, and 1 to 4 take the matching sub-field, so a sub-field value
    ''' equals its sub-field number. eP3ActivityIDFromField uses the same numbering.
    ''' </summary>
    Public Enum eP6ActivityIDFromField
        CompleteP6ActivityIDField
        SubField1
        SubField2
        SubField3
        SubField4
        ActivityID = CompleteP6ActivityIDField
        Full = CompleteP6ActivityIDField
        WholeField = CompleteP6ActivityIDField
        ActivitySubField1 = SubField1
        ActivitySubField2 = SubField2
        ActivitySubField3 = SubField3
        ActivitySubField4 = SubField4
    End Enum
    Public Enum eP3GroupItem
        None
        ActivityIDSubField1
        ActivityIDSubField2
        ActivityIDSubField3
        ActivityIDSubField4
        Description
        Code1
        Code2
        Code3
        Code4
        Code5
        Code6
        NotSelected = None
        SubField1_Activity_ID = ActivityIDSubField1
        SubField2_Activity_ID = ActivityIDSubField2
        SubField3_Activity_ID = ActivityIDSubField3
        SubField4_Activity_ID = ActivityIDSubField4
        Activity_Description = Description
    End Enum

    Public Enum eP3ImportBandGroupMethod
        None
        P3SearchCodes
        P3WbsCodes
    End Enum
    Public Enum eP3ImportMapAccountID
        Variable
        FixedRight
        FixedLeft
        FromRight
        FromLeft
    End Enum
    Public Enum eP3ExportWbsMethod As Integer
        None
        UseDalreliaBandWbsField
        GenerateWBSFromBands
    End Enum
    ''' <summary>
    ''' The P3 export WBS choice (My.Settings.P3ExportWbsMethod: 0 none, 2 generate from bands),
    ''' with the eP3ExportWbsMethod values.
    ''' </summary>
    Public Enum P3WbsMethod As Integer
        NoWbs = eP3ExportWbsMethod.None
        DalreliaWbs = eP3ExportWbsMethod.UseDalreliaBandWbsField
        BandHeirarchy = eP3ExportWbsMethod.GenerateWBSFromBands
    End Enum
    Public Enum eP3ActivityIDFromField
        CompleteP3ActivityIDField
        SubField1
        SubField2
        SubField3
        SubField4
        CompleteField = CompleteP3ActivityIDField
        ExistingP3ActivityID = CompleteP3ActivityIDField
        UseSubField1 = SubField1
        UseSubField2 = SubField2
        UseSubField3 = SubField3
        UseSubField4 = SubField4
    End Enum
    Public Enum ePrintRowMode As Integer
        AllRows
        VisibleRows
    End Enum
    ''' <summary>
    ''' Fourteen intervals numbered 0 to 13: span work hour, day and week (0 to 2); span hour, day,
    ''' 7-day week and 30-day month (3 to 6); perActivity (7); and band work hour, day, 5-, 6- and
    ''' 7-day week and 30-day month (8 to 13). Every later member only renames one of these fourteen
    ''' values.
    ''' </summary>
    Public Enum eResourceCostInterval As Integer
        perSpanWorkHour
        perSpanWorkDay
        perSpanWorkWeek
        perSpanHour
        perSpanDay
        perSpan7dWeek
        perSpan30dMonth
        perActivity
        perBandWorkHour
        perBandWorkDay
        perBand5dWorkWeek
        perBand6dWorkWeek
        perBand7dWorkWeek
        perBand30dWorkMonth

        ''' <summary>
        ''' Other names of the same intervals. Effort intervals are span work time (0 to 2), the
        ''' plain per hour, per day and WFDR ones band work time (8 to 13).
        ''' </summary>
        perSpanWorkHours = perSpanWorkHour
        perEffortHour = perSpanWorkHour
        perEffortDay = perSpanWorkDay
        perEffortWeek = perSpanWorkWeek
        perSpanWeek = perSpan7dWeek
        perSpanMonth = perSpan30dMonth
        perHour = perBandWorkHour
        perDay = perBandWorkDay
        perEffortWorkWeekWFDR = perBand5dWorkWeek
        perEffortWorkWeek6dWFDR = perBand6dWorkWeek
        perEffortFullWeekWFDR = perBand7dWorkWeek
        perEffortMonthWFDR = perBand30dWorkMonth
        perBand30dMonth = perBand30dWorkMonth

        ''' <summary>
        ''' Short names used by cBand.PlannedValueForAssignedResource, whose cases compute as
        ''' cResource.PlannedValue(cBand) does for the interval named here.
        ''' </summary>
        hrs = perSpanWorkHour
        hr = perSpanWorkDay
        mon = perSpanWorkWeek
        mons = perSpanWorkWeek
        mn = perSpanHour
        dys = perSpanDay
        wks = perSpan7dWeek
        wk = perSpan30dMonth
        bd = perActivity
        per = perActivity
        s = perBandWorkHour
        day = perBandWorkDay
        bd_wd = perBand5dWorkWeek
        bd_wds = perBand6dWorkWeek
        bd_d = perBand7dWorkWeek
        per_d_mn = perBand30dWorkMonth
    End Enum
    ''' <summary>
    ''' Numbering starts at 1 (Under 1, Right 2), so 0, the unset value, names no location.
    ''' </summary>
    Public Enum eResourceDisplayLocation As Integer
        Under = 1
        Right
    End Enum
    Public Enum eResourceMessaging As Integer
        None
        Email
    End Enum
    ''' <summary>
    ''' Material is 0, the type an unset resource reads as.
    ''' </summary>
    Public Enum eResourceType As Integer
        Material
        Labor
        Equipment
        Cost
    End Enum
    Public Enum eResourceWorkAmountPerDayUnits As Integer
        Minutes
        Hours
    End Enum
    Public Enum eActivityDurationUnits
        Days
        Hours
        Minutes
    End Enum
    ''' <summary>
    ''' Work amount units numbered 0 to 4 from smallest to largest, minutes to months; the short
    ''' names are aliases. eActivityDurationUnits runs the other way (Days 0, Minutes 2), so values
    ''' do not carry across between the two.
    ''' </summary>
    Public Enum eFixedWorkAmountUnits
        WorkAmountMinutes
        WorkAmountHours
        WorkAmountDays
        WorkAmountWeeks
        WorkAmountMonths
        Minutes = WorkAmountMinutes
        Hours = WorkAmountHours
        Days = WorkAmountDays
        Weeks = WorkAmountWeeks
        Months = WorkAmountMonths
    End Enum
    Public Enum eDalreliaLicenseType As Integer
        Node
        Network
    End Enum

    ''' <summary>
    ''' Three groups ordered milestone, task, band: actual items 0 to 2, ProjectDateLine 3,
    ''' baselines 4 to 6 and projections 7 to 9. A baseline is therefore its item plus 4 and a
    ''' projection its item plus 7: Task 1 gives TaskBaseLine 5 and TaskProjection 8.
    ''' </summary>
    Public Enum eTrendDataType
        Milestone
        Task
        Band
        ProjectDateLine
        MilestoneBaseLine
        TaskBaseLine
        BandBaseLine
        MilestoneProjection
        TaskProjection
        BandProjection
    End Enum

    Public Enum eResourceAssignmentType
        Task
        Band
    End Enum
    Public Enum eResourceAssignmentCollectionType
        ResourceAssignmentsForTask
        ResourceAssignmentsForBand
        ResourceAssignmentsForResource
    End Enum
    Public Enum eDataSetTableType
        All
        Impacted
        Modified
        Added
        Deleted
        ''' <summary>
        ''' Both build the TasksImpacted table that frmTableTasksImpacted shows for Impacted and
        ''' Modified.
        ''' </summary>
        ImpactAnalysis = Impacted
        PollardSchedule = Modified
    End Enum
    Public Enum eGanttViewMode
        Outline
        Dalrelia
    End Enum
    ''' <summary>
    ''' An unset role reads as ViewOnly (0). EditAssigned and EditNoDelete are both 2, the
    ''' EditAssignedBands value, so ToString on 2 may return any of its three names.
    ''' </summary>
    Public Enum eUserRoles
        ViewOnly
        ViewOnlyCanCopy
        EditAssignedBands
        EditAll
        ''' <summary>
        ''' Appended after the stored roles, so their numbers stay.
        ''' </summary>
        ViewAndEditAccountingAndComments
        ViewCanCopy = ViewOnlyCanCopy
        EditAssigned = EditAssignedBands
        EditNoDelete = EditAssignedBands
    End Enum
    Public Enum eWorkType
        WorkAmountFromDuration
        WorkAmountFixed
        WorkQuantity = WorkAmountFromDuration
    End Enum
    Public Enum eResourceDisplayMode
        AssignmentSetting
        ResourceSetting
        DisplaySetting
    End Enum
    Public Enum eToolStripPanelLocation
        Top
        Bottom
        Left
        Right
    End Enum
    Public Enum eAccrualMethod
        OnComplete
        OnStart
        OnHalfComplete
        OnPercentWorkComplete
        OnSpecifiedDate

        ''' <summary>
        ''' Other names of the five methods: all on completion, all on start, all at half (mid
        ''' span or 50 %), in proportion to the work complete (Linear, Completion), and on a given
        ''' date compared with the project update day.
        ''' </summary>
        Complete = OnComplete
        CompleteDate = OnComplete
        Finish = OnComplete
        OnFinish = OnComplete
        Start = OnStart
        StartDate = OnStart
        Half = OnHalfComplete
        HalfComplete = OnHalfComplete
        On50PctComplete = OnHalfComplete
        OnHalfway = OnHalfComplete
        OnMidComplete = OnHalfComplete
        SpanMidDate = OnHalfComplete
        PercentComplete = OnPercentWorkComplete
        OnPercentComplete = OnPercentWorkComplete
        OnPctComplete = OnPercentWorkComplete
        Linear = OnPercentWorkComplete
        Completion = OnPercentWorkComplete
        OnDate = OnSpecifiedDate
        SpecificDate = OnSpecifiedDate
        OnUpdateDate = OnSpecifiedDate
        ProjectUpdate = OnSpecifiedDate
    End Enum
    Public Enum eAccountingRecordType
        Task
        Band
    End Enum
    ''' <summary>
    ''' Sunday 0 to Saturday 6, the same numbers as System.DayOfWeek, so a value converts between
    ''' the two with a plain cast.
    ''' </summary>
    Public Enum eScaleDay As Integer
        Sunday
        Monday
        Tuesday
        Wednesday
        Thursday
        Friday
        Saturday
    End Enum
    Public Enum eShadowTaskDisplayLocation As Integer
        RowTop
        RowBottom
        ShadowRow
    End Enum
    ''' <summary>
    ''' Start and end codes of the hidden-days, holiday and no-work-day records (cHiddenDays,
    ''' cHoliday, cNoWorkDay), taken from eRecordType and eEndRecordType: 31/1030, 33/1032 and
    ''' 39/1038. Start codes are written as one byte, end codes as Int32.
    ''' </summary>
    Public Enum eCD_recordType As Integer
        HiddenDays = eRecordType.recHiddenDays
        HiddenDaysEnd = eEndRecordType.recHiddenDays
        Holiday = eRecordType.recHoliday
        HolidayEnd = eEndRecordType.recHoliday
        NoWorkDay = eRecordType.recNoWorkDay
        NoWorkDayEnd = eEndRecordType.recNoWorkDay
    End Enum
    ''' <summary>
    ''' Start and end codes of colProjectCalendars (30/1029) and colWorkDayTimes (38/1037), taken from
    ''' eRecordType and eEndRecordType. Start codes are written as one byte, end codes as Int32.
    ''' </summary>
    Public Enum RecordType As Integer
        ColCalendars = eRecordType.recCalendarCollection
        ColCalendarsEnd = eEndRecordType.recCalendarCollection
        colWorkTimeBlocks = eRecordType.recWorkDayTimesCollection
        colWorkTimeBlocksEnd = eEndRecordType.recWorkDayTimesCollection
    End Enum
    ''' <summary>
    ''' Start codes of colHolidays (34) and colNoWorkDays (40), taken from eRecordType.
    ''' </summary>
    Public Enum RecordTypes As Integer
        Holidays = eRecordType.recHolidayCollection
        NoWorkDays = eRecordType.recNoWorkDayCollection
    End Enum
    ''' <summary>
    ''' Which brushes a milestone last built (stored in the file); Display is 0, the default.
    ''' </summary>
    Public Enum eBrushType As Integer
        Display
        Printing
    End Enum
    ''' <summary>
    ''' One-based positions in the project's calendar list (colProjectCalendars.ItemIndexOf):
    ''' References is the first, default calendar.
    ''' </summary>
    Public Enum eCalendarIndex As Integer
        References = 1
    End Enum

End Namespace
