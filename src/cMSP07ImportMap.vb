Imports System.Xml

''' <summary>
''' Holds the element names used to read Microsoft Project 2007 XML, plus the values parsed from the
''' record most recently assigned to one of the write-only Xml*Rec properties. One instance is
''' reused record after record, so each field holds only the latest record's value.
''' </summary>
Public Class cMSP07ImportMap
    ''' <summary>
    ''' Every element lookup combines this namespace with a local name. An element in another
    ''' namespace, or in none, is not found and its field takes the missing-element default.
    ''' </summary>
    Dim MSP07ns As XNamespace = "http://schemas.microsoft.com/project"
    ''' <summary>
    ''' SaveSettings and LoadSettings copy this flag under MSP07UseCustomBandGroups. None of the
    ''' record parsers in this class read it, so it only carries the option between the settings
    ''' store and whoever asks this map through UseCustomBandGroups.
    ''' </summary>
    Dim mUseCustomBandGroups As Boolean
    ''' <summary>
    ''' Persisted under MSP07UseWbsForActivityBands in the same way. XmlActivityRec fills the WBS
    ''' text whether this is True or False, so the flag changes nothing about what is parsed here.
    ''' </summary>
    Dim mUseWbsForActivityBands As Boolean
    ''' <summary>
    ''' The created-date element name is saved and loaded with the other activity names.
    ''' XmlActivityRec never looks up this element, so changing the name has no effect on any parsed
    ''' activity field.
    ''' </summary>
    Dim mActivityCreatedDateName As String
    Dim mActivityIDName As String
    ''' <summary>
    ''' Filled from the task's calendar element by VB Integer conversion. A decimal text rounds to
    ''' the nearest even integer at .5, so "2.5" gives 2. Empty or non-numeric text throws, which
    ''' ends the record before the WBS element is read.
    ''' </summary>
    Dim mActivityCalendarId As Integer
    Dim mActivityCalendarIdName As String
    ''' <summary>
    ''' Both duration names must point at ISO 8601 duration text, because XmlActivityRec passes the
    ''' element to XmlConvert.ToTimeSpan. The parsed values are kept as minutes in the Single fields
    ''' that follow each name.
    ''' </summary>
    Dim mPlannedDurationName As String
    Dim mPlannedDuration As Single
    Dim mRemainingDurationName As String
    Dim mRemainingDuration As Single
    ''' <summary>
    ''' These four date names are used only by MSP07XmlStartDate and MSP07XmlFinishDate. In each
    ''' pair the actual name is tried first. A blank actual name makes that helper return its
    ''' sentinel without reading the planned name at all.
    ''' </summary>
    Dim mPlannedStartName As String
    Dim mActualStartName As String
    Dim mPlannedFinishName As String
    Dim mActualFinishName As String
    Dim mDalreliaActivityID As String
    ''' <summary>
    ''' None of the grouping flags or levels, down to mGroupCode6Level, is written by SaveSettings
    ''' or read by LoadSettings. They start from these initializers on every new instance, and no
    ''' parser in this class reads them.
    ''' </summary>
    Dim mGroupByDescription As Boolean = False
    Dim mGroupDescriptionCharacters As Integer = 1
    Dim mGroupDescriptionLevel As Integer
    Dim mGroupByCode1 As Boolean = False
    Dim mGroupCode1Level As Integer = 0
    Dim mGroupByCode2 As Boolean = False
    Dim mGroupCode2Level As Integer = 0
    Dim mGroupByCode3 As Boolean = False
    Dim mGroupCode3Level As Integer = 0
    Dim mGroupByCode4 As Boolean = False
    Dim mGroupCode4Level As Integer = 0
    Dim mGroupByCode5 As Boolean = False
    Dim mGroupCode5Level As Integer = 0
    Dim mGroupByCode6 As Boolean = False
    Dim mGroupCode6Level As Integer = 0
    ''' <summary>
    ''' There are six code slots, each a value, name and description triple of Strings. The private
    ''' SaveActivityCode writes all three fields of one slot in a single call. The public properties
    ''' let a caller change one field at a time.
    ''' </summary>
    Dim mCode1Name As String
    Dim mCode1Value As String
    Dim mCode1Description As String
    Dim mCode2Name As String
    Dim mCode2Value As String
    Dim mCode2Description As String
    Dim mCode3Name As String
    Dim mCode3Value As String
    Dim mCode3Description As String
    Dim mCode4Name As String
    Dim mCode4Value As String
    Dim mCode4Description As String
    Dim mCode5Name As String
    Dim mCode5Value As String
    Dim mCode5Description As String
    Dim mCode6Name As String
    Dim mCode6Value As String
    Dim mCode6Description As String
    ''' <summary>
    ''' XmlProjectRec reads the save version, minutes per day and name, but not the ID, GUID or WBS
    ''' ID. These three values change only through their properties, even though GUIDName and
    ''' WbsIDName hold element names.
    ''' </summary>
    Dim mProjectID As Long
    Dim mProjectGUID As Guid
    Dim mProjectWbsID As String
    Dim mProjectName As String
    ''' <summary>
    ''' These defaults are replaced by LoadSettings for the save-version and name elements. The GUID
    ''' and Id names are not stored in settings, so their defaults stay unless set through the
    ''' properties.
    ''' </summary>
    Dim mProjectSaveVersionName As String = "SaveVersion"
    Dim mProjectGUIDName As String = "GUID"
    Dim mProjectWbsIDName As String = "Id"
    Dim mProjectNameName As String = "Name"
    ''' <summary>
    ''' Each Xml*Rec setter stores the element it receives in one of these fields before reading it,
    ''' so they hold the last record of each kind. No getter exposes them, and the parsers read from
    ''' the fields rather than from the value parameter.
    ''' </summary>
    Dim mXmlResourceRec As XElement
    Dim mXmlAssignmentRec As XElement
    Dim mXmlProjectRec As XElement
    ''' <summary>
    ''' The milestone name is not part of the stored settings. mActivityMilestone is written only
    ''' for task records that pass both the null test and the summary test in XmlActivityRec.
    ''' </summary>
    Dim mActivityMilestoneName As String
    Dim mActivityMilestone As Boolean
    ''' <summary>
    ''' These two are reached only through their own properties. The summary tests in XmlWbsRec and
    ''' XmlActivityRec use mWbsSummaryTaskName and WbsSummaryTask instead, so setting
    ''' ActivitySummaryName does not change which records are treated as summaries.
    ''' </summary>
    Dim mActivitySummaryName As String
    Dim mActivitySummary As Boolean
    Dim mXmlWbsRec As XElement
    ''' <summary>
    ''' The description, WBS field and summary element names are not part of the stored settings.
    ''' These literals hold unless changed through the properties. The UID name below is replaced by
    ''' LoadSettings.
    ''' </summary>
    Dim mWbsDescriptionName As String = "Name"
    ''' <summary>
    ''' mWbsDescription is filled only from summary tasks by XmlWbsRec. mWbsName is written by both
    ''' XmlWbsRec and XmlActivityRec, so after a task record it holds that task's WBS code and not
    ''' the last summary's.
    ''' </summary>
    Dim mWbsDescription As String
    Dim mWbsName As String
    Dim mWbsFieldName As String = "WBS"
    Dim mWbsUidName As String = "UID"
    Dim mWbsUid As Long
    Dim mWbsSummaryTaskName As String = "Summary"
    Dim mWbsSummaryTask As Boolean
    ''' <summary>
    ''' No parser in this class sets the parent ID. It changes only through WbsParentId.
    ''' </summary>
    Dim mWbsParentId As Long
    ''' <summary>
    ''' Reset to False for every task record that lacks an IsNull element. This happens before any
    ''' other task field is read, so a stale True from the previous record cannot carry over.
    ''' </summary>
    Dim mIsNull As Boolean
    ''' <summary>
    ''' Holds the last task element given to XmlActivityRec. The start and finish helpers take the
    ''' element as a parameter, so they can also be called directly on any element without touching
    ''' this field.
    ''' </summary>
    Dim mXmlRec As XElement
    ''' <summary>
    ''' The calendar switch, data location and the calendar element names further down are persisted
    ''' and exposed. No calendar records are parsed anywhere in this class.
    ''' </summary>
    Dim mCalendarsInclude As Boolean
    ''' <summary>
    ''' These are the container and record element names for tasks. The Xml*Rec setters each receive
    ''' a single element that the caller has already selected, so these names are not used here to
    ''' find records.
    ''' </summary>
    Dim mActivitiesRecordName As String
    Dim mActivityRecordName As String
    Dim mActivityDescriptionName As String
    Dim mActivityDescription As String
    Dim mActivityID As Long
    Dim mActivityUID As Long
    Dim mActivityGUID As Guid
    ''' <summary>
    ''' DurationType and mActivityDurationType are separate. XmlActivityRec writes only
    ''' mActivityDurationType, from the duration type element, so DurationType keeps whatever a
    ''' caller last assigned.
    ''' </summary>
    Dim mDurationType As Integer
    Dim mActivityDurationTypeName As String
    Dim mActivityDurationType As Integer
    ''' <summary>
    ''' Loaded from and saved to settings as the enum itself. XmlActivityRec accepts a record only
    ''' when this holds one of the six listed units. The stored minutes are the same for all six.
    ''' </summary>
    Dim mActivityDurationUnits As DalreliaGeneral.eMSP07DurationUnits
    ''' <summary>
    ''' Neither the GUID element name nor mActivityGUID is filled by XmlActivityRec or written to
    ''' settings. The activity GUID changes only through the ActivityGUID property.
    ''' </summary>
    Dim mActivityGUIDName As String
    Dim mActivityUidName As String
    ''' <summary>
    ''' The planned value and actual cost names are persisted, but XmlActivityRec does not look up
    ''' these elements. The String value fields beside them change only through their properties.
    ''' </summary>
    Dim mActivityPlannedValueName As String
    Dim mActivityPlannedValue As String
    Dim mActivityActualCostName As String
    Dim mActivityActualCost As String
    ''' <summary>
    ''' Start and finish are written by XmlActivityRec through the two date helpers. Date.MaxValue
    ''' is the sentinel for a missing start and Date.MinValue for a missing finish, so a comparison
    ''' of one against the other still works when both are missing.
    ''' </summary>
    Dim mStart As Date
    Dim mFinish As Date
    ''' <summary>
    ''' These flags are set inside MSP07XmlStartDate and MSP07XmlFinishDate, not by XmlActivityRec
    ''' itself. Calling either helper directly on an element also changes the matching flag.
    ''' </summary>
    Dim mStartIsActualDate As Boolean
    Dim mFinishIsActualDate As Boolean
    ''' <summary>
    ''' Predecessor and calendar locations are saved as enum values, and resource location as text.
    ''' The codes location is not persisted at all, so CodesXMLDataLocation returns to its default
    ''' on each new instance.
    ''' </summary>
    Dim mPredecessorsXMLDataLocation As DalreliaGeneral.eMSP07XMLDataLocation
    Dim mCodesXMLDataLocation As DalreliaGeneral.eMSP07XMLDataLocation
    Dim mCalendarsXMLDataLocation As DalreliaGeneral.eMSP07XMLDataLocation
    ''' <summary>
    ''' Each data kind has a file name and folder pair. The matching *LastXMLFilePath property joins
    ''' them with a backslash. The pairs are persisted, so a later instance rebuilds the same path
    ''' once its LoadSettings has run.
    ''' </summary>
    Dim mCalendarsLastXMLFileName As String
    Dim mCalendarsLastXMLFileLocation As String
    Dim mResourcesXMLDataLocation As DalreliaGeneral.eMSP07XMLDataLocation
    Dim mResourcesLastXMLFileName As String
    Dim mResourcesLastXMLFileLocation As String
    Dim mActivitiesLastXMLFileName As String
    Dim mActivitiesLastXMLFileLocation As String
    Dim mPredecessorsLastXMLFileName As String
    Dim mPredecessorsLastXMLFileLocation As String
    ''' <summary>
    ''' The predecessor element names and lag settings are persisted, but no predecessor record is
    ''' parsed in this class. DalreliaLinkType is the only member here that works with relationship
    ''' data.
    ''' </summary>
    Dim mPredecessorRecordName As String
    Dim mPredecessorActivityIDName As String
    Dim mPredecessorRelationTypeName As String
    Dim mPredecessorRelationLagDaysName As String
    ''' <summary>
    ''' Saved and loaded under the MSP07RelationLagUnits key. No member of this class converts a lag
    ''' value with it.
    ''' </summary>
    Dim mPredecessorRelationLagUnits As DalreliaGeneral.eMSP07DurationUnits
    ''' <summary>
    ''' These four hold the file's integer codes for the relationship types, loaded from settings.
    ''' DalreliaLinkType compares an incoming code against them in its own fixed order, not in the
    ''' order declared here.
    ''' </summary>
    Dim mRelationTypeFS As Integer
    Dim mRelationLagUnitsName As String
    Dim mRelationTypeFF As Integer
    Dim mRelationTypeSS As Integer
    Dim mRelationTypeSF As Integer
    ''' <summary>
    ''' The predecessor, calendar and resource include switches are persisted.
    ''' mCodeIncludeActivityCodes is not read or written by SaveSettings or LoadSettings.
    ''' </summary>
    Dim mPredecessorIncludeRelationships As Boolean
    Dim mCodeIncludeActivityCodes As Boolean
    Dim mCalendarIsDefaultFlagName As String
    Dim mCalendarIdName As String
    Dim mCalendarDescriptionName As String
    Dim mCalendarRecordName As String
    Dim mCalendarExceptionsRecordName As String
    Dim mCalendarExceptionRecordName As String
    Dim mCalendarExceptionTimePeriodName As String
    Dim mCalendarExceptionTimePeriodFromName As String
    Dim mCalendarExceptionTimePeriodToName As String
    Dim mCalendarExceptionDescriptionName As String
    Dim mCalendarExceptionTypeName As String
    Dim mCalendarWorkWeekRecordName As String
    Dim mCalendarWorkTimeRecordName As String
    Dim mCalendarExceptionWorkDayName As String
    Dim mCalendarExceptionWorkingTimesName As String
    Dim mCalendarExceptionWorkingTimeName As String
    Dim mCalendarExceptionWorkingTimeFromName As String
    Dim mCalendarExceptionWorkingTimeToName As String
    Dim mCalendarsRecordName As String
    Dim mCalendarDefaultIDName As String
    Dim mCalendarWorkDayTypeName As String
    Dim mCalendarWorkDayRecordName As String
    Dim mCalendarIsWorkDayName As String
    Dim mCalendarWorkTimesRecordName As String
    Dim mCalendarWorkTimeFinishName As String
    Dim mCalendarWorkTimeStartName As String
    ''' <summary>
    ''' The resource element names are loaded from settings. mResourceIdName and mResourceGroupName
    ''' are persisted too, but XmlResourceRec never looks up those two elements.
    ''' </summary>
    Dim mResourcesInclude As Boolean
    Dim mResourceRecordsName As String
    Dim mResourceRecordName As String
    Dim mResourceIdName As String
    Dim mResourceEmailName As String
    Dim mResourceMessagingTypeName As String
    Dim mResourceGroupName As String
    Dim mResourceGroup As String
    Dim mResourceStandardRateName As String
    Dim mResourceStandardRateFormatName As String
    Dim mResourceOvertimeRateName As String
    Dim mResourceOvertimeRateFormatName As String
    Dim mResourceAvailableFromName As String
    Dim mResourceAvailableToName As String
    Dim mResourceUidName As String
    Dim mResourceDescriptionName As String
    Dim mResourceTypeName As String
    Dim mResourceInitialsName As String
    Dim mResourceCalendarIDName As String
    Dim mResourcePlannedValueName As String
    Dim mResourceEarnedValueName As String
    Dim mResourceActualCostName As String
    ''' <summary>
    ''' These hold the parsed resource values. When its element is missing, each field gets a fixed
    ''' default in XmlResourceRec, such as empty text, 0, None, WorkAmountHours, Labor or a date
    ''' sentinel, depending on the field. A blank element name instead keeps the previous value.
    ''' </summary>
    Dim mResourceId As Integer
    Dim mResourceEmail As String
    Dim mResourceMessagingType As DalreliaGeneral.eResourceMessaging
    Dim mResourceStandardRate As Single
    Dim mResourceStandardRateFormat As DalreliaGeneral.eFixedWorkAmountUnits
    Dim mResourceOvertimeRate As Single
    Dim mResourceOvertimeRateFormat As DalreliaGeneral.eFixedWorkAmountUnits
    Dim mResourceAvailableFrom As Date
    Dim mResourceAvailableTo As Date
    Dim mResourceUid As Integer
    Dim mResourceDescription As String
    Dim mResourceType As DalreliaGeneral.eResourceType
    Dim mResourceInitials As String
    Dim mResourceCalendarID As String
    Dim mResourcePlannedValue As Single
    Dim mResourceEarnedValue As Single
    Dim mResourceActualCost As Single
    ''' <summary>
    ''' All five assignment names are persisted, and XmlAssignmentRec uses none of them. Besides the
    ''' task and resource UID names, the container, record and assignment ID names are also only
    ''' stored and exposed.
    ''' </summary>
    Dim mAssignmentsRecordName As String
    Dim mAssignementRecordName As String
    Dim mAssignmentIDName As String
    Dim mAssignmentTaskIDName As String
    ''' <summary>
    ''' The task and resource UIDs are Integers taken from the last assignment element. 0 marks a
    ''' missing element.
    ''' </summary>
    Dim mAssignmentTaskID As Integer
    Dim mAssignmentResourceIDName As String
    Dim mAssignmentResourceID As Integer
    ''' <summary>
    ''' LoadSettings fills this from the stored value. XmlProjectRec then replaces it whenever
    ''' mProjectMinutesPerDayName is not blank, with either the file's value or conMinutesPerDay.
    ''' </summary>
    Dim mProjectMinutesPerDay As Integer         'Minutes per day for the project
    ''' <summary>
    ''' Both this and mProjectWorkMinutesPerDayName default to the same element name.
    ''' </summary>
    Dim mProjectMinutesPerDayName As String = "MinutesPerDay"
    ''' <summary>
    ''' LoadSettings assigns the work minutes directly. Only a later assignment through
    ''' ProjectWorkMinutesPerDay copies the value on to conWorkMinutesPerDay.
    ''' </summary>
    Dim mProjectWorkMinutesPerDay As Integer     'Minutes worked per day for the project
    Dim mProjectWorkMinutesPerDayName As String = "MinutesPerDay"
    ''' <summary>
    ''' The weekly work minutes follow the same pattern. The field is loaded directly, and only the
    ''' property setter passes the value on to conWorkMinutesPerWeek7d.
    ''' </summary>
    Dim mProjectWorkMinutesPerWeek As Integer
    Dim mProjectWorkMinutesPerWeekName As String = "MinutesPerWeek"
    ''' <summary>
    ''' Days per month is persisted by SaveSettings and loaded by LoadSettings. Its setter updates
    ''' no shared value, unlike the two work-minute setters.
    ''' </summary>
    Dim mProjectWorkDaysPerMonth As Integer
    Dim mProjectWorkDaysPerMonthName As String = "DaysPerMonth"

    ''' <summary>
    ''' Field initializers run before this call, so stored settings replace the initializer defaults
    ''' for every key LoadSettings reads.
    ''' </summary>
    Public Sub New()
        ' LoadSettings has no error handling. If the stored resource data location text cannot be
        ' converted by CInt, the constructor itself throws and no instance is created.
        LoadSettings()
    End Sub
    Public Property UseCustomBandGroups() As Boolean
        Get
            Return mUseCustomBandGroups
        End Get
        Set(ByVal value As Boolean)
            mUseCustomBandGroups = value
        End Set
    End Property
    Public Property UseWbsForActivityBands() As Boolean
        Get
            Return mUseWbsForActivityBands
        End Get
        Set(ByVal value As Boolean)
            mUseWbsForActivityBands = value
        End Set
    End Property
    ''' <summary>
    ''' Changing this name has no effect on parsing, since no Xml*Rec setter reads a created-date
    ''' element. SaveSettings does write it back.
    ''' </summary>
    Public Property ActivityCreatedDateName() As String
        Get
            Return mActivityCreatedDateName
        End Get
        Set(ByVal value As String)
            mActivityCreatedDateName = value
        End Set
    End Property
    ''' <summary>
    ''' A blank ID name turns off the task ID lookup in XmlActivityRec. ActivityID then keeps the
    ''' value from the previous task record instead of being reset to 0.
    ''' </summary>
    Public Property ActivityIDName() As String
        Get
            Return mActivityIDName
        End Get
        Set(ByVal value As String)
            mActivityIDName = value
        End Set
    End Property
    ''' <summary>
    ''' Set by XmlActivityRec, and 0 when the calendar element is missing.
    ''' </summary>
    Public Property ActivityCalendarId() As Integer
        Get
            Return mActivityCalendarId
        End Get
        Set(ByVal value As Integer)
            mActivityCalendarId = value
        End Set
    End Property
    ''' <summary>
    ''' A blank calendar name leaves ActivityCalendarId unchanged between task records. It is not
    ''' reset to 0, which happens only when the element is missing.
    ''' </summary>
    Public Property ActivityCalendarIdName() As String
        Get
            Return mActivityCalendarIdName
        End Get
        Set(ByVal value As String)
            mActivityCalendarIdName = value
        End Set
    End Property
    ''' <summary>
    ''' The next XmlActivityRec call uses the new name. SaveSettings writes it under
    ''' MSP07PlannedDurationName, so it survives into the next instance only after My.Settings is
    ''' saved.
    ''' </summary>
    Public Property PlannedDurationName() As String
        Get
            Return mPlannedDurationName
        End Get
        Set(ByVal value As String)
            mPlannedDurationName = value
        End Set
    End Property
    ''' <summary>
    ''' Always in minutes after XmlActivityRec, whatever ActivityDurationUnits is set to.
    ''' </summary>
    Public Property PlannedDuration() As Single
        Get
            Return mPlannedDuration
        End Get
        Set(ByVal value As Single)
            mPlannedDuration = value
        End Set
    End Property
    ''' <summary>
    ''' The remaining duration is looked up even when the planned duration name is blank. Only a
    ''' rejected duration unit or a thrown conversion error skips it.
    ''' </summary>
    Public Property RemainingDurationName() As String
        Get
            Return mRemainingDurationName
        End Get
        Set(ByVal value As String)
            mRemainingDurationName = value
        End Set
    End Property
    ''' <summary>
    ''' Always in minutes after XmlActivityRec.
    ''' </summary>
    Public Property RemainingDuration() As Single
        Get
            Return mRemainingDuration
        End Get
        Set(ByVal value As Single)
            mRemainingDuration = value
        End Set
    End Property
    ''' <summary>
    ''' Changes to the four date names take effect on the next call to the date helpers. A blank
    ''' planned name alone gives the sentinel only for records whose actual element is missing or
    ''' empty.
    ''' </summary>
    Public Property PlannedStartName() As String
        Get
            Return mPlannedStartName
        End Get
        Set(ByVal value As String)
            mPlannedStartName = value
        End Set
    End Property
    Public Property ActualStartName() As String
        Get
            Return mActualStartName
        End Get
        Set(ByVal value As String)
            mActualStartName = value
        End Set
    End Property
    Public Property PlannedFinishName() As String
        Get
            Return mPlannedFinishName
        End Get
        Set(ByVal value As String)
            mPlannedFinishName = value
        End Set
    End Property
    Public Property ActualFinishName() As String
        Get
            Return mActualFinishName
        End Get
        Set(ByVal value As String)
            mActualFinishName = value
        End Set
    End Property

    Public ReadOnly Property DalreliaActivityID() As String
        Get
            Return mDalreliaActivityID
        End Get
    End Property
    ''' <summary>
    ''' GroupByDescription and the grouping properties below it are not persisted. Each new instance
    ''' starts with GroupByDescription False and every code level at 0.
    ''' </summary>
    Public Property GroupByDescription() As Boolean
        Get
            Return mGroupByDescription
        End Get
        Set(ByVal value As Boolean)
            mGroupByDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 1 until a caller sets it.
    ''' </summary>
    Public Property GroupDescriptionCharacters() As Integer
        Get
            Return mGroupDescriptionCharacters
        End Get
        Set(ByVal value As Integer)
            mGroupDescriptionCharacters = value
        End Set
    End Property

    Public Property GroupDescriptionLevel() As Integer
        Get
            Return mGroupDescriptionLevel
        End Get
        Set(ByVal value As Integer)
            mGroupDescriptionLevel = value
        End Set
    End Property
    ''' <summary>
    ''' The six GroupByCode flags and levels are plain stored values. No member of this class
    ''' combines them with the Code slots or with one another.
    ''' </summary>
    Public Property GroupByCode1() As Boolean
        Get
            Return mGroupByCode1
        End Get
        Set(ByVal value As Boolean)
            mGroupByCode1 = value
        End Set
    End Property
    Public Property GroupCode1Level() As Integer
        Get
            Return mGroupCode1Level
        End Get
        Set(ByVal value As Integer)
            mGroupCode1Level = value
        End Set
    End Property
    Public Property GroupByCode2() As Boolean
        Get
            Return mGroupByCode2
        End Get
        Set(ByVal value As Boolean)
            mGroupByCode2 = value
        End Set
    End Property
    Public Property GroupCode2Level() As Integer
        Get
            Return mGroupCode2Level
        End Get
        Set(ByVal value As Integer)
            mGroupCode2Level = value
        End Set
    End Property
    Public Property GroupByCode3() As Boolean
        Get
            Return mGroupByCode3
        End Get
        Set(ByVal value As Boolean)
            mGroupByCode3 = value
        End Set
    End Property
    Public Property GroupCode3Level() As Integer
        Get
            Return mGroupCode3Level
        End Get
        Set(ByVal value As Integer)
            mGroupCode3Level = value
        End Set
    End Property
    Public Property GroupByCode4() As Boolean
        Get
            Return mGroupByCode4
        End Get
        Set(ByVal value As Boolean)
            mGroupByCode4 = value
        End Set
    End Property
    Public Property GroupCode4Level() As Integer
        Get
            Return mGroupCode4Level
        End Get
        Set(ByVal value As Integer)
            mGroupCode4Level = value
        End Set
    End Property
    Public Property GroupByCode5() As Boolean
        Get
            Return mGroupByCode5
        End Get
        Set(ByVal value As Boolean)
            mGroupByCode5 = value
        End Set
    End Property
    Public Property GroupCode5Level() As Integer
        Get
            Return mGroupCode5Level
        End Get
        Set(ByVal value As Integer)
            mGroupCode5Level = value
        End Set
    End Property
    Public Property GroupByCode6() As Boolean
        Get
            Return mGroupByCode6
        End Get
        Set(ByVal value As Boolean)
            mGroupByCode6 = value
        End Set
    End Property
    Public Property GroupCode6Level() As Integer
        Get
            Return mGroupCode6Level
        End Get
        Set(ByVal value As Integer)
            mGroupCode6Level = value
        End Set
    End Property
    Public Property Code1Name() As String
        Get
            Return mCode1Name
        End Get
        Set(ByVal value As String)
            mCode1Name = value
        End Set
    End Property
    ''' <summary>
    ''' The code value slots hold Strings. SaveActivityCode converts its Integer arguments to text
    ''' before storing them, and any caller text is stored here unchanged.
    ''' </summary>
    Public Property Code1Value() As String
        Get
            Return mCode1Value
        End Get
        Set(ByVal value As String)
            mCode1Value = value
        End Set
    End Property
    Public Property Code1Description() As String
        Get
            Return mCode1Description
        End Get
        Set(ByVal value As String)
            mCode1Description = value
        End Set
    End Property
    Public Property Code2Name() As String
        Get
            Return mCode2Name
        End Get
        Set(ByVal value As String)
            mCode2Name = value
        End Set
    End Property

    Public Property Code2Value() As String
        Get
            Return mCode2Value
        End Get
        Set(ByVal value As String)
            mCode2Value = value
        End Set
    End Property
    Public Property Code2Description() As String
        Get
            Return mCode2Description
        End Get
        Set(ByVal value As String)
            mCode2Description = value
        End Set
    End Property
    Public Property Code3Name() As String
        Get
            Return mCode3Name
        End Get
        Set(ByVal value As String)
            mCode3Name = value
        End Set
    End Property

    Public Property Code3Value() As String
        Get
            Return mCode3Value
        End Get
        Set(ByVal value As String)
            mCode3Value = value
        End Set
    End Property
    Public Property Code3Description() As String
        Get
            Return mCode3Description
        End Get
        Set(ByVal value As String)
            mCode3Description = value
        End Set
    End Property
    Public Property Code4Name() As String
        Get
            Return mCode4Name
        End Get
        Set(ByVal value As String)
            mCode4Name = value
        End Set
    End Property

    Public Property Code4Value() As String
        Get
            Return mCode4Value
        End Get
        Set(ByVal value As String)
            mCode4Value = value
        End Set
    End Property
    Public Property Code4Description() As String
        Get
            Return mCode4Description
        End Get
        Set(ByVal value As String)
            mCode4Description = value
        End Set
    End Property
    Public Property Code5Name() As String
        Get
            Return mCode5Name
        End Get
        Set(ByVal value As String)
            mCode5Name = value
        End Set
    End Property
    Public Property Code5Value() As String
        Get
            Return mCode5Value
        End Get
        Set(ByVal value As String)
            mCode5Value = value
        End Set
    End Property
    Public Property Code5Description() As String
        Get
            Return mCode5Description
        End Get
        Set(ByVal value As String)
            mCode5Description = value
        End Set
    End Property
    Public Property Code6Name() As String
        Get
            Return mCode6Name
        End Get
        Set(ByVal value As String)
            mCode6Name = value
        End Set
    End Property
    Public Property Code6Value() As String
        Get
            Return mCode6Value
        End Get
        Set(ByVal value As String)
            mCode6Value = value
        End Set
    End Property
    Public Property Code6Description() As String
        Get
            Return mCode6Description
        End Get
        Set(ByVal value As String)
            mCode6Description = value
        End Set
    End Property
    ''' <summary>
    ''' ProjectID is a Long that no parser sets. It is not saved to settings either.
    ''' </summary>
    Public Property ProjectID() As Long
        Get
            Return mProjectID
        End Get
        Set(ByVal value As Long)
            mProjectID = value
        End Set
    End Property
    Public Property ProjectGUID() As Guid
        Get
            Return mProjectGUID
        End Get
        Set(ByVal value As Guid)
            mProjectGUID = value
        End Set
    End Property

    Public Property ProjectWbsID() As String
        Get
            Return mProjectWbsID
        End Get
        Set(ByVal value As String)
            mProjectWbsID = value
        End Set
    End Property

    ''' <summary>
    ''' XmlProjectRec sets ProjectName from the name element. It becomes empty text when the element
    ''' is missing, and keeps its old value when ProjectNameName is blank.
    ''' </summary>
    Public Property ProjectName() As String
        Get
            Return mProjectName
        End Get
        Set(ByVal value As String)
            mProjectName = value
        End Set
    End Property
    Public Property ProjectSaveVersionName() As String
        Get
            Return mProjectSaveVersionName
        End Get
        Set(ByVal value As String)
            mProjectSaveVersionName = value
        End Set
    End Property
    Public Property ProjectGUIDName() As String
        Get
            Return mProjectGUIDName
        End Get
        Set(ByVal value As String)
            mProjectGUIDName = value
        End Set
    End Property
    Public Property ProjectWbsIDName() As String
        Get
            Return mProjectWbsIDName
        End Get
        Set(ByVal value As String)
            mProjectWbsIDName = value
        End Set
    End Property
    Public Property ProjectNameName() As String
        Get
            Return mProjectNameName
        End Get
        Set(ByVal value As String)
            mProjectNameName = value
        End Set
    End Property
    ''' <summary>
    ''' Parses one resource record. The UID is read first, and a UID of 0 ends parsing. Each field
    ''' is read only when its element name is configured. A blank name leaves that field untouched,
    ''' so it keeps the previous resource's value.
    ''' </summary>
    Public WriteOnly Property XmlResourceRec() As XElement
        Set(ByVal value As XElement)
            Dim xs As XElement
            Dim sStartDate As String
            Dim sFinishDate As String
            Try
                ' The element is stored before any lookup. A record that later throws or exits on
                ' UID 0 still becomes the stored mXmlResourceRec.
                mXmlResourceRec = value
                ' If the UID element name is blank, mResourceUid is not reset. The zero test below
                ' then uses the UID left from the previous record.
                If mResourceUidName <> "" Then
                    ' Element returns only the first direct child with this name. An element of
                    ' the same name nested deeper in the record is not found.
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceUidName)
                    If Not xs Is Nothing Then
                        ' Converts the element text to Integer with VB conversion rules.
                        ' Non-numeric text throws, which shows the import message and leaves every
                        ' later field unparsed.
                        mResourceUid = xs.Value
                    Else
                        ' A missing UID element gives 0, so the Select below ends the record
                        ' before any other resource field is touched.
                        mResourceUid = 0
                    End If
                End If
                ' A resource without a usable UID stops here. Callers should test ResourceUid for
                ' 0 before reading the other resource fields.
                Select Case mResourceUid
                    Case Is = 0
                        Exit Property
                End Select
                ' The remaining fields are read for any UID other than 0. A negative UID passes
                ' the zero test and is parsed like any other.
                If mResourceDescriptionName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceDescriptionName)
                    If Not xs Is Nothing Then
                        ' A present but empty description element stores empty text. Only a
                        ' missing element produces the "Resource n" placeholder.
                        mResourceDescription = xs.Value
                    Else
                        ' A missing name produces a placeholder built from the UID, so UID 7
                        ' becomes "Resource 7".
                        mResourceDescription = "Resource " & mResourceUid.ToString
                    End If
                End If
                If mResourceTypeName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceTypeName)
                    If Not xs Is Nothing Then
                        ' The file's numeric code is compared with the eResourceType member
                        ' values, so those members must share the file's numbering. Any other
                        ' code, a missing element or a blank element name all give Labor.
                        ' Non-numeric text throws in CInt.
                        Select Case CInt(xs.Value)
                            Case Is = DalreliaGeneral.eResourceType.Material
                                mResourceType = DalreliaGeneral.eResourceType.Material
                            Case Is = DalreliaGeneral.eResourceType.Labor
                                mResourceType = DalreliaGeneral.eResourceType.Labor
                            Case Is = DalreliaGeneral.eResourceType.Cost
                                mResourceType = DalreliaGeneral.eResourceType.Cost
                            Case Else
                                mResourceType = DalreliaGeneral.eResourceType.Labor
                        End Select
                    Else
                        mResourceType = DalreliaGeneral.eResourceType.Labor
                    End If
                Else
                    mResourceType = DalreliaGeneral.eResourceType.Labor
                End If
                ' Initials and email store the element text as it stands, including any
                ' surrounding spaces. A missing element gives empty text.
                If mResourceInitialsName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceInitialsName)
                    If Not xs Is Nothing Then
                        mResourceInitials = xs.Value
                    Else
                        mResourceInitials = ""
                    End If
                End If
                If mResourceEmailName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceEmailName)
                    If Not xs Is Nothing Then
                        mResourceEmail = xs.Value
                    Else
                        mResourceEmail = ""
                    End If
                End If
                ' CInt rounds a decimal code to the nearest even integer at .5 and throws on empty
                ' or non-numeric text. Such a throw stops the record before the calendar ID and
                ' every later field.
                If mResourceMessagingTypeName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceMessagingTypeName)
                    If Not xs Is Nothing Then
                        ' Any integer is stored as is in the enum. No check limits it to defined
                        ' eResourceMessaging members.
                        mResourceMessagingType = CInt(xs.Value)
                    Else
                        mResourceMessagingType = DalreliaGeneral.eResourceMessaging.None
                    End If
                End If
                If mResourceCalendarIDName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceCalendarIDName)
                    If Not xs Is Nothing Then
                        ' The calendar ID is copied as text without conversion. Non-numeric
                        ' content does not throw here, and an empty element stores empty text
                        ' rather than "0".
                        mResourceCalendarID = xs.Value
                    Else
                        ' mResourceCalendarID is a String, so a missing calendar element is stored
                        ' as "0".
                        mResourceCalendarID = 0
                    End If
                End If
                If mResourceStandardRateName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceStandardRateName)
                    If Not xs Is Nothing Then
                        ' String to Single conversion follows the current culture's number format.
                        ' A failed conversion throws and stops the record.
                        mResourceStandardRate = xs.Value
                    Else
                        ' A missing rate element gives 0 for both the standard and the overtime
                        ' rate. A caller cannot tell that apart from an explicit zero in the file.
                        mResourceStandardRate = 0
                    End If
                End If
                If mResourceStandardRateFormatName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceStandardRateFormatName)
                    If Not xs Is Nothing Then
                        ' Any integer is stored in the enum as is. A missing element means hourly
                        ' rates.
                        mResourceStandardRateFormat = CInt(xs.Value)
                    Else
                        mResourceStandardRateFormat = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours
                    End If
                End If
                If mResourceOvertimeRateName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceOvertimeRateName)
                    If Not xs Is Nothing Then
                        mResourceOvertimeRate = xs.Value
                    Else
                        mResourceOvertimeRate = 0
                    End If
                End If
                If mResourceOvertimeRateFormatName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceOvertimeRateFormatName)
                    If Not xs Is Nothing Then
                        mResourceOvertimeRateFormat = CInt(xs.Value)
                    Else
                        mResourceOvertimeRateFormat = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours
                    End If
                End If
                ' Worked case: a full timestamp of nineteen or more characters keeps ten, the date
                ' part. Text shorter than ten characters is used whole, because Left returns the
                ' entire string when it has fewer characters than asked for. IsDate then judges
                ' that text with the current culture.
                If mResourceAvailableFromName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceAvailableFromName)
                    If Not xs Is Nothing Then
                        sStartDate = xs.Value
                        If sStartDate <> "" Then
                            ' Keeps the first ten characters, so "yyyy-MM-ddTHH:mm:ss" becomes
                            ' "yyyy-MM-dd" and the time of day is dropped.
                            sStartDate = Left(sStartDate, 10)
                            ' Empty or unparseable text leaves mResourceAvailableFrom as it was
                            ' for the previous resource. Only a missing element sets the sentinel
                            ' below.
                            If IsDate(sStartDate) Then
                                mResourceAvailableFrom = sStartDate
                            End If
                        End If
                    Else
                        ' A missing From becomes Date.MaxValue, while a missing To below becomes
                        ' Date.MinValue. The sentinels point in opposite directions from the
                        ' finish handling for tasks.
                        mResourceAvailableFrom = Date.MaxValue
                    End If
                End If
                ' Available-to follows the same steps as available-from. A missing element gives
                ' Date.MinValue, and empty or unparseable text keeps the previous resource's
                ' value.
                If mResourceAvailableToName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceAvailableToName)
                    If Not xs Is Nothing Then
                        sFinishDate = xs.Value
                        If sFinishDate <> "" Then
                            sFinishDate = Left(sFinishDate, 10)
                            If IsDate(sFinishDate) Then
                                mResourceAvailableTo = sFinishDate
                            End If
                        End If
                    Else
                        ' Date.MinValue marks a missing available-to date.
                        mResourceAvailableTo = Date.MinValue
                    End If
                End If
                ' Planned value, earned value and actual cost are Single conversions with the same
                ' culture rules as the rates. Empty text throws, and the fields after the failing
                ' one keep their previous values.
                If mResourcePlannedValueName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourcePlannedValueName)
                    If Not xs Is Nothing Then
                        mResourcePlannedValue = xs.Value
                    Else
                        mResourcePlannedValue = 0
                    End If
                End If
                If mResourceEarnedValueName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceEarnedValueName)
                    If Not xs Is Nothing Then
                        mResourceEarnedValue = xs.Value
                    Else
                        mResourceEarnedValue = 0
                    End If
                End If
                If mResourceActualCostName <> "" Then
                    xs = mXmlResourceRec.Element(MSP07ns + mResourceActualCostName)
                    If Not xs Is Nothing Then
                        mResourceActualCost = xs.Value
                    Else
                        mResourceActualCost = 0
                    End If
                End If
            Catch ex As Exception
                ' Any conversion error ends the record here. Fields after the failing one keep
                ' their previous values.
                MsgBox("MSP07 Resource Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Reads the task and resource UIDs of one assignment. The element names "TaskUID" and
    ''' "ResourceUID" are fixed here and do not come from the AssignmentTaskIDName or
    ''' AssignmentResourceIDName settings.
    ''' </summary>
    Public WriteOnly Property XmlAssignmentRec() As XElement
        Set(ByVal value As XElement)
            Dim xs As XElement
            Try
                ' The element is stored before parsing, as in the other record setters.
                mXmlAssignmentRec = value
                xs = mXmlAssignmentRec.Element(MSP07ns + "TaskUID")
                If Not xs Is Nothing Then
                    ' Integer conversion of the task UID text. If it throws, the message appears
                    ' and AssignmentTaskID keeps the previous assignment's value, so callers
                    ' cannot tell a failed record from a repeated one.
                    mAssignmentTaskID = xs.Value
                Else
                    mAssignmentTaskID = 0
                End If
                ' A task UID below 1 ends the record before the resource UID is read.
                ' AssignmentResourceID then still holds the previous assignment's value.
                Select Case mAssignmentTaskID
                    Case Is < 1
                        Exit Property
                End Select
                ' This point is reached only for task UIDs of 1 or more. A missing task element
                ' gives 0, which stops the record at the test above.
                xs = mXmlAssignmentRec.Element(MSP07ns + "ResourceUID")
                If Not xs Is Nothing Then
                    ' A missing resource element gives 0. The caller then sees a valid task UID
                    ' paired with resource 0.
                    mAssignmentResourceID = xs.Value
                Else
                    mAssignmentResourceID = 0
                End If
            Catch ex As Exception
                MsgBox("MSP07 Resource Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Reads project-wide values: save version, minutes per day and project name. The
    ''' minutes-per-day value falls back to conMinutesPerDay when its element is missing.
    ''' </summary>
    Public WriteOnly Property XmlProjectRec() As XElement
        Set(ByVal value As XElement)
            Dim xs As XElement
            Dim iVersionID As Integer
            Try
                mXmlProjectRec = value
                'Project Record
                If mProjectSaveVersionName <> "" Then
                    ' A blank save-version name skips this lookup. A present element must hold
                    ' Integer text, or the conversion throws and both minutes per day and the
                    ' project name go unread.
                    xs = mXmlProjectRec.Element(MSP07ns + mProjectSaveVersionName)
                    If Not xs Is Nothing Then
                        ' The version number is read into a local variable only. It does not
                        ' change any field of this class.
                        iVersionID = xs.Value
                    Else
                        iVersionID = 0
                    End If
                End If
                If mProjectMinutesPerDayName <> "" Then
                    xs = mXmlProjectRec.Element(MSP07ns + mProjectMinutesPerDayName)
                    If Not xs Is Nothing Then
                        ' Non-numeric text throws, shows the project import message and leaves the
                        ' project name unread.
                        mProjectMinutesPerDay = xs.Value
                    Else
                        ' The fallback is conMinutesPerDay, not the value LoadSettings restored. A
                        ' missing element therefore replaces the stored setting for this instance.
                        mProjectMinutesPerDay = conMinutesPerDay
                    End If
                End If
                If mProjectNameName <> "" Then
                    xs = mXmlProjectRec.Element(MSP07ns + mProjectNameName)
                    If Not xs Is Nothing Then
                        ' The project name text is stored as it stands. A missing element gives
                        ' empty text, while a blank ProjectNameName keeps whatever name was held
                        ' before.
                        mProjectName = xs.Value
                    Else
                        mProjectName = ""
                    End If
                End If
            Catch ex As Exception
                MsgBox("MSP07 Project Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    Public Property ActivityMilestoneName() As String
        Get
            Return mActivityMilestoneName
        End Get
        Set(ByVal value As String)
            mActivityMilestoneName = value
        End Set
    End Property

    Public Property ActivityMilestone() As Boolean
        Get
            Return mActivityMilestone
        End Get
        Set(ByVal value As Boolean)
            mActivityMilestone = value
        End Set
    End Property

    Public Property ActivitySummaryName() As String
        Get
            Return mActivitySummaryName
        End Get
        Set(ByVal value As String)
            mActivitySummaryName = value
        End Set
    End Property

    Public Property ActivitySummary() As Boolean
        Get
            Return mActivitySummary
        End Get
        Set(ByVal value As Boolean)
            mActivitySummary = value
        End Set
    End Property
    ''' <summary>
    ''' Reads WBS data only from summary tasks. A non-summary record exits after setting
    ''' WbsSummaryTask to False, and the description, UID and WBS fields keep their previous values.
    ''' </summary>
    Public WriteOnly Property XmlWbsRec() As XElement
        Set(ByVal value As XElement)
            Dim xs As XElement
            Try
                mXmlWbsRec = value
                'Summary
                If mWbsSummaryTaskName <> "" Then
                    ' The result is written through the WbsSummaryTask property rather than the
                    ' field. That setter only stores the value, so the effect is the same as
                    ' assigning mWbsSummaryTask.
                    xs = mXmlWbsRec.Element(MSP07ns + mWbsSummaryTaskName)
                    If Not xs Is Nothing Then
                        ' "1" and "0" convert to True and False, as do "true" and "false". Any
                        ' other text throws and shows the WBS import message.
                        WbsSummaryTask = xs.Value
                    Else
                        WbsSummaryTask = False
                    End If
                End If
                ' When the summary element name is blank, the flag is never reset. This test then
                ' reuses the previous record's result, whether that came from XmlWbsRec or
                ' XmlActivityRec.
                If Not WbsSummaryTask Then
                    Exit Property
                End If
                'Description
                If mWbsDescriptionName <> "" Then
                    xs = mXmlWbsRec.Element(MSP07ns + mWbsDescriptionName)
                    If Not xs Is Nothing Then
                        mWbsDescription = xs.Value
                    Else
                        mWbsDescription = ""
                    End If
                End If
                'Wbs UID
                If mWbsUidName <> "" Then
                    ' The UID text is converted to Long. Empty or non-numeric text throws and
                    ' shows the WBS message, and mWbsName then keeps the previous summary's code.
                    xs = mXmlWbsRec.Element(MSP07ns + mWbsUidName)
                    If Not xs Is Nothing Then
                        mWbsUid = xs.Value
                    Else
                        mWbsUid = 0
                    End If
                End If
                'Wbs
                If mWbsFieldName <> "" Then
                    ' The WBS code is read last, so a conversion failure earlier in the record
                    ' stops before it is stored.
                    xs = mXmlWbsRec.Element(MSP07ns + mWbsFieldName)
                    If Not xs Is Nothing Then
                        mWbsName = xs.Value
                    Else
                        ' The text "0" marks a record with no WBS element.
                        mWbsName = "0"
                    End If
                End If
            Catch ex As Exception
                MsgBox("MSP07 WBS Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property
    Public Property WbsDescriptionName() As String
        Get
            Return mWbsDescriptionName
        End Get
        Set(ByVal value As String)
            mWbsDescriptionName = value
        End Set
    End Property
    Public Property WbsDescription() As String
        Get
            Return mWbsDescription
        End Get
        Set(ByVal value As String)
            mWbsDescription = value
        End Set
    End Property
    Public Property WbsName() As String
        Get
            Return mWbsName
        End Get
        Set(ByVal value As String)
            mWbsName = value
        End Set
    End Property
    Public Property WbsFieldName() As String
        Get
            Return mWbsFieldName
        End Get
        Set(ByVal value As String)
            mWbsFieldName = value
        End Set
    End Property
    Public Property WbsUidName() As String
        Get
            Return mWbsUidName
        End Get
        Set(ByVal value As String)
            mWbsUidName = value
        End Set
    End Property
    Public Property WbsUid() As Long
        Get
            Return mWbsUid
        End Get
        Set(ByVal value As Long)
            mWbsUid = value
        End Set
    End Property
    Public Property WbsSummaryTaskName() As String
        Get
            Return mWbsSummaryTaskName
        End Get
        Set(ByVal value As String)
            mWbsSummaryTaskName = value
        End Set
    End Property
    ''' <summary>
    ''' Set by both XmlWbsRec and XmlActivityRec. After either one, it tells the caller whether the
    ''' last record was a summary task.
    ''' </summary>
    Public Property WbsSummaryTask() As Boolean
        Get
            Return mWbsSummaryTask
        End Get
        Set(ByVal value As Boolean)
            mWbsSummaryTask = value
        End Set
    End Property
    Public Property WbsParentId() As Long
        Get
            Return mWbsParentId
        End Get
        Set(ByVal value As Long)
            mWbsParentId = value
        End Set
    End Property

    ''' <summary>
    ''' True means the last task record was flagged as null. No other activity field was read from
    ''' that record.
    ''' </summary>
    Public Property IsNull() As Boolean
        Get
            Return mIsNull
        End Get
        Set(ByVal value As Boolean)
            mIsNull = value
        End Set
    End Property
    ''' <summary>
    ''' Parses one task record into the activity fields. Checks run in order: null record, summary
    ''' task, milestone, IDs, description, duration type, durations, dates, calendar, WBS. An early
    ''' exit leaves every later field holding the value from the previous record. Callers should
    ''' check IsNull and WbsSummaryTask after the assignment before reading the rest.
    ''' </summary>
    Public WriteOnly Property XmlActivityRec() As XElement
        Set(ByVal value As XElement)
            Dim xs As XElement
            Dim ts As TimeSpan
            Dim tr As TimeSpan
            Try
                ' mXmlRec is replaced for null and summary records too. It therefore points at the
                ' most recent task element even when the activity fields were not refreshed.
                mXmlRec = value
                'Is Null
                xs = mXmlRec.Element(MSP07ns + "IsNull")
                ' IsNull is looked up by a fixed local name, not a configurable one. It is tested
                ' before anything else in the record.
                If Not xs Is Nothing Then
                    ' The element text converts to Boolean by VB rules. "true" and "false" work,
                    ' and so do numeric strings such as "1" and "0". Other text throws and shows
                    ' the import error.
                    mIsNull = xs.Value
                Else
                    mIsNull = False
                End If
                ' A null task exits before the summary test, so WbsSummaryTask keeps the previous
                ' record's value. Callers should test IsNull before WbsSummaryTask.
                If mIsNull Then
                    Debug.Print("--------Null Record")
                    Exit Property
                End If
                ' Summary tasks are read through XmlWbsRec, so they end activity parsing here.
                ' WbsSummaryTask is left True for the caller to test.
                If mWbsSummaryTaskName <> "" Then
                    ' This uses the same summary element name as XmlWbsRec. One setting decides
                    ' both which records XmlWbsRec reads and which ones XmlActivityRec skips.
                    xs = mXmlRec.Element(MSP07ns + mWbsSummaryTaskName)
                    If Not xs Is Nothing Then
                        WbsSummaryTask = xs.Value
                    Else
                        WbsSummaryTask = False
                    End If
                End If
                ' With a blank summary name the flag is not reset here either. A task that follows
                ' a summary record would therefore also exit at this point.
                If WbsSummaryTask Then
                    Exit Property
                End If
                'Milestone
                mActivityMilestoneName = "Milestone"
                If mActivityMilestoneName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mActivityMilestoneName)
                    If Not xs Is Nothing Then
                        ' The milestone flag converts by the same Boolean rules as IsNull. A
                        ' missing element means the task is not a milestone.
                        mActivityMilestone = xs.Value
                    Else
                        mActivityMilestone = False
                    End If
                End If
                If mActivityIDName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mActivityIDName)
                    If Not xs Is Nothing Then
                        ' The ID is converted to Long. Empty or non-numeric text throws, and the
                        ' UID, description, durations, dates, calendar and WBS then keep their
                        ' previous values.
                        mActivityID = xs.Value
                    Else
                        mActivityID = 0
                    End If
                End If
                If mActivityUidName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mActivityUidName)
                    If Not xs Is Nothing Then
                        ' The UID is converted to Long like the ID, and is 0 when the element is
                        ' missing. A blank ActivityUidName keeps the previous task's UID.
                        mActivityUID = xs.Value
                    Else
                        mActivityUID = 0
                    End If
                End If
                ' The description is stored as it stands. A missing element gives empty text
                ' rather than a placeholder, unlike the resource description in XmlResourceRec.
                If mActivityDescriptionName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mActivityDescriptionName)
                    If Not xs Is Nothing Then
                        mActivityDescription = xs.Value
                    Else
                        mActivityDescription = ""
                    End If
                End If
                'Duration Type
                If mActivityDurationTypeName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mActivityDurationTypeName)
                    If Not xs Is Nothing Then
                        ' The duration type code is converted to Integer and stored.
                        ' XmlActivityRec does not use it to interpret either duration.
                        mActivityDurationType = xs.Value
                    Else
                        mActivityDurationType = 0
                    End If
                End If
                'Planned Duration
                If mPlannedDurationName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mPlannedDurationName)
                    If Not xs Is Nothing Then
                        ' xs is passed as the element's text. An ISO 8601 duration such as
                        ' PT16H0M0S gives 960 minutes. Text that is not a valid duration makes
                        ' XmlConvert throw, and the remaining fields of the record are then not
                        ' read.
                        ts = XmlConvert.ToTimeSpan(xs)
                        ' Every listed unit stores total minutes, so this setting only decides
                        ' whether the record is accepted. A unit outside the list shows a critical
                        ' message and stops the record. Remaining duration, dates, calendar and
                        ' WBS then keep the previous record's values.
                        Select Case mActivityDurationUnits
                            Case Is = DalreliaGeneral.eMSP07DurationUnits.Minutes
                                ' TotalMinutes is a Double that is narrowed to Single here. Worked
                                ' case: P1DT2H0M0S is 24 hours plus 2 hours, which gives 1560
                                ' minutes.
                                mPlannedDuration = ts.TotalMinutes
                            Case Is = DalreliaGeneral.eMSP07DurationUnits.Hours
                                mPlannedDuration = ts.TotalMinutes
                            Case Is = DalreliaGeneral.eMSP07DurationUnits.Days
                                mPlannedDuration = ts.TotalMinutes
                            Case Is = DalreliaGeneral.eMSP07DurationUnits.Weeks
                                mPlannedDuration = ts.TotalMinutes
                            Case Is = DalreliaGeneral.eMSP07DurationUnits.Months
                                mPlannedDuration = ts.TotalMinutes
                            Case Is = DalreliaGeneral.eMSP07DurationUnits.ElapsedPercentage
                                mPlannedDuration = ts.TotalMinutes
                            Case Else
                                ' ToString gives the member name for a defined unit and the bare
                                ' number for an undefined one, so an out-of-range setting shows as
                                ' digits in the message.
                                MsgBox("Invalid Duration Format: " & mActivityDurationUnits.ToString, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
                                Exit Property
                        End Select
                    Else
                        ' A missing planned-duration element gives 0 minutes.
                        mPlannedDuration = 0
                    End If
                End If
                'Remaning Duration
                If mRemainingDurationName <> "" Then
                    ' This lookup runs even when the planned duration name is blank. It is skipped
                    ' only after a rejected duration unit or a thrown error earlier in the record.
                    xs = mXmlRec.Element(MSP07ns + mRemainingDurationName)
                    If Not xs Is Nothing Then
                        ' Stored in minutes, whatever the duration units setting is. For example,
                        ' PT8H0M0S gives 480.
                        tr = XmlConvert.ToTimeSpan(xs)
                        mRemainingDuration = tr.TotalMinutes
                    Else
                        mRemainingDuration = 0
                    End If
                End If
                'ACTUAL/Planned start date
                mStart = MSP07XmlStartDate(mXmlRec)
                'ACTUAL/Planned finish date
                mFinish = MSP07XmlFinishDate(mXmlRec)
                'Activity Calendar Id
                If mActivityCalendarIdName <> "" Then
                    ' Both date helpers trap their own errors and return sentinels. Bad date text
                    ' therefore never reaches this Try's Catch, and the calendar and WBS are still
                    ' read after it.
                    xs = mXmlRec.Element(MSP07ns + mActivityCalendarIdName)
                    If Not xs Is Nothing Then
                        mActivityCalendarId = xs.Value
                    Else
                        mActivityCalendarId = 0
                    End If
                End If
                'WBS
                If mWbsFieldName <> "" Then
                    xs = mXmlRec.Element(MSP07ns + mWbsFieldName)
                    If Not xs Is Nothing Then
                        ' The WBS code is stored as text, for example an outline code such as
                        ' 1.2.3. Callers compare it as text, and "0" also serves as the missing
                        ' marker.
                        mWbsName = xs.Value
                    Else
                        ' The text "0" stands for a task with no WBS element, matching XmlWbsRec.
                        mWbsName = "0"
                    End If
                End If
            Catch ex As Exception
                MsgBox("MSP07 Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Stores one activity code in slot 1 to 6. pTypeID goes into CodeNValue and pValueID into
    ''' CodeNName, each converted to text. Slot numbers outside 1 to 6 are ignored.
    ''' </summary>
    Private Sub SaveActivityCode(ByVal pCodeNumber As Integer, ByVal pTypeID As Integer, ByVal pValueID As Integer, ByVal pValueName As String)
        ' Worked case: SaveActivityCode(2, 5, 40, "X") sets Code2Value to "5", Code2Name to "40"
        ' and Code2Description to "X". The integers become text by plain VB conversion, with no
        ' padding or formatting.
        Select Case pCodeNumber
            Case Is = 1
                mCode1Value = pTypeID
                mCode1Name = pValueID
                mCode1Description = pValueName
            Case Is = 2
                mCode2Value = pTypeID
                mCode2Name = pValueID
                mCode2Description = pValueName
            Case Is = 3
                mCode3Value = pTypeID
                mCode3Name = pValueID
                mCode3Description = pValueName
            Case Is = 4
                mCode4Value = pTypeID
                mCode4Name = pValueID
                mCode4Description = pValueName
            Case Is = 5
                mCode5Value = pTypeID
                mCode5Name = pValueID
                mCode5Description = pValueName
            Case Is = 6
                mCode6Value = pTypeID
                mCode6Name = pValueID
                mCode6Description = pValueName
        End Select
    End Sub
    ''' <summary>
    ''' Copies the current element names and options into My.Settings. They reach disk only when
    ''' My.Settings itself is saved.
    ''' </summary>
    Public Sub SaveSettings()
        ' The local variable refers to the same My.Settings object, so each assignment below
        ' changes the shared in-memory settings as soon as it runs.
        Dim MySettings As My.MySettings = My.Settings
        MySettings.MSP07ProjectMinutesPerDayName = mProjectMinutesPerDayName
        ' The per-day and per-week work minutes and the days per month are saved as values. Their
        ' element-name fields are not written.
        MySettings.MSP07ProjectWorkMinutesPerDay = mProjectWorkMinutesPerDay
        MySettings.MSP07ProjectWorkMinutesPerWeek = mProjectWorkMinutesPerWeek
        MySettings.MSP07ProjectWorkDaysPerMonth = mProjectWorkDaysPerMonth
        MySettings.MSP07ProjectNameName = mProjectNameName
        MySettings.MSP07ProjectSaveVersionName = mProjectSaveVersionName
        'Roles
        MySettings.MSP07UseCustomBandGroups = mUseCustomBandGroups
        MySettings.MSP07UseWbsForActivityBands = mUseWbsForActivityBands
        MySettings.MSP07WbsUidName = mWbsUidName

        MySettings.MSP07ActivityCreatedDateName = mActivityCreatedDateName
        'No settings for Activity ID Change required
        MySettings.MSP07ActivitiesRecordName = mActivitiesRecordName
        MySettings.MSP07ActivityRecordName = mActivityRecordName
        MySettings.MSP07ActivitiesLastXmlFileName = mActivitiesLastXMLFileName
        MySettings.MSP07ActivitiesLastXMLFileLocation = mActivitiesLastXMLFileLocation
        MySettings.MSP07ActivityIDName = mActivityIDName
        MySettings.MSP07ActivityUidName = mActivityUidName
        MySettings.MSP07ActivityDescriptionName = mActivityDescriptionName
        MySettings.MSP07ActivityDurationTypeName = mActivityDurationTypeName
        MySettings.MSP07PlannedDurationName = mPlannedDurationName
        MySettings.MSP07RemainingDurationName = mRemainingDurationName
        ' The enum is stored directly here, and LoadSettings reads it back the same way. There is
        ' no CStr and CInt pair like the one used for the resource location.
        MySettings.MSP07ActivityDurationUnits = mActivityDurationUnits
        MySettings.MSP07PlannedStartName = mPlannedStartName
        MySettings.MSP07ActualStartName = mActualStartName
        MySettings.MSP07PlannedFinishName = mPlannedFinishName
        MySettings.MSP07ActualFinishName = mActualFinishName
        'No settings for Activity Planned Start Change required
        'No settings for Activity Actual Start Change required
        'No settings for Activity Planned Finish Change required
        'No settings for Activity Actual Finish Change required
        MySettings.MSP07ActivityCalendarIDName = mActivityCalendarIdName
        MySettings.MSP07ActivityPlannedValueName = mActivityPlannedValueName
        MySettings.MSP07ActivityActualCostName = mActivityActualCostName
        'Predecessors
        MySettings.MSP07PredecessorsXMLDataLocation = mPredecessorsXMLDataLocation
        MySettings.MSP07PredecessorIncludeRelationships = mPredecessorIncludeRelationships
        MySettings.MSP07PredecessorsLastXmlFileName = mPredecessorsLastXMLFileName
        MySettings.MSP07PredecessorsLastXMLFileLocation = mPredecessorsLastXMLFileLocation
        MySettings.MSP07PredecessorRecordName = mPredecessorRecordName
        MySettings.MSP07PredecessorActivityIDName = mPredecessorActivityIDName
        MySettings.MSP07PredecessorRelationTypeName = mPredecessorRelationTypeName
        MySettings.MSP07RelationLagUnitsName = mRelationLagUnitsName
        MySettings.MSP07PredecessorRelationLagDaysName = mPredecessorRelationLagDaysName
        'MSP07 Relationship lag values are in Minutes and need to be converted to Days 
        'to be compatible with Dalrelia. This is a settable property 
        MySettings.MSP07RelationLagUnits = mPredecessorRelationLagUnits
        ' DalreliaLinkType reads the fields, not the settings. Saved codes take effect in another
        ' instance only once its LoadSettings has run, which its constructor does.
        MySettings.MSP07RelationTypeFS = mRelationTypeFS
        MySettings.MSP07RelationTypeFF = mRelationTypeFF
        MySettings.MSP07RelationTypeSS = mRelationTypeSS
        MySettings.MSP07RelationTypeSF = mRelationTypeSF
        'Calendars
        MySettings.MSP07CalendarsInclude = mCalendarsInclude
        MySettings.MSP07CalendarsXMLDataLocation = mCalendarsXMLDataLocation
        MySettings.MSP07CalendarsLastXmlFileName = mCalendarsLastXMLFileName
        MySettings.MSP07CalendarsLastXmlFileLocation = mCalendarsLastXMLFileLocation
        MySettings.MSP07CalendarsRecordName = mCalendarsRecordName
        MySettings.MSP07CalendarRecordName = mCalendarRecordName
        MySettings.MSP07CalendarIDName = mCalendarIdName
        MySettings.MSP07CalendarDescriptionName = mCalendarDescriptionName
        MySettings.MSP07CalendarIsDefaultFlagName = mCalendarIsDefaultFlagName
        MySettings.MSP07CalendarDefaultIDName = mCalendarDefaultIDName
        ' The work-week record name is stored under the WeekDays setting key, and LoadSettings
        ' uses the same key.
        MySettings.MSP07CalendarWeekDaysRecordName = mCalendarWorkWeekRecordName
        ' The work-day record, work-day type and is-work-day names also use WeekDay setting keys.
        ' Each is matched one to one in LoadSettings.
        MySettings.MSP07CalendarWeekDayRecordName = mCalendarWorkDayRecordName
        MySettings.MSP07CalendarExceptionDescriptionName = mCalendarExceptionDescriptionName
        MySettings.MSP07CalendarWeekDayTypeName = mCalendarWorkDayTypeName
        MySettings.MSP07CalendarIsWorkDayName = mCalendarIsWorkDayName
        MySettings.MSP07CalendarWorkTimesRecordName = mCalendarWorkTimesRecordName
        MySettings.MSP07CalendarWorkTimeRecordName = mCalendarWorkTimeRecordName
        MySettings.MSP07CalendarWorkTimeStartName = mCalendarWorkTimeStartName
        MySettings.MSP07CalendarWorkTimeFinishName = mCalendarWorkTimeFinishName
        MySettings.MSP07CalendarExceptionsRecordName = mCalendarExceptionsRecordName
        MySettings.MSP07CalendarExceptionRecordName = mCalendarExceptionRecordName
        MySettings.MSP07CalendarExceptionTimePeriodName = mCalendarExceptionTimePeriodName
        MySettings.MSP07CalendarExceptionTimePeriodFromName = mCalendarExceptionTimePeriodFromName
        MySettings.MSP07CalendarExceptionTimePeriodToName = mCalendarExceptionTimePeriodToName
        MySettings.MSP07CalendarExceptionTypeName = mCalendarExceptionTypeName
        MySettings.MSP07CalendarExceptionWorkDayName = mCalendarExceptionWorkDayName
        MySettings.MSP07CalendarExceptionWorkingTimesName = mCalendarExceptionWorkingTimesName
        MySettings.MSP07CalendarExceptionWorkingTimeName = mCalendarExceptionWorkingTimeName
        MySettings.MSP07CalendarExceptionWorkingTimeFromName = mCalendarExceptionWorkingTimeFromName
        MySettings.MSP07CalendarExceptionWorkingTimeToName = mCalendarExceptionWorkingTimeToName
        'Resources
        MySettings.MSP07ResourcesInclude = mResourcesInclude
        ' The enum is stored as text and read back with CInt in LoadSettings. Both sides must
        ' change together.
        MySettings.MSP07ResourcesXMLDataLocation = CStr(mResourcesXMLDataLocation)
        MySettings.MSP07ResourcesLastXmlFileName = mResourcesLastXMLFileName
        MySettings.MSP07ResourcesLastXmlFileLocation = mResourcesLastXMLFileLocation
        MySettings.MSP07ResourceRecordsName = mResourceRecordsName
        MySettings.MSP07ResourceRecordName = mResourceRecordName
        MySettings.MSP07ResourceIdName = mResourceIdName
        MySettings.MSP07ResourceUidName = mResourceUidName
        MySettings.MSP07ResourceDescriptionName = mResourceDescriptionName
        MySettings.MSP07ResourceTypeName = mResourceTypeName
        MySettings.MSP07ResourceInitialsName = mResourceInitialsName
        MySettings.MSP07ResourceEmailName = mResourceEmailName
        MySettings.MSP07ResourceGroupName = mResourceGroupName
        ' The messaging type element name is stored under the WorkGroupID setting, and
        ' LoadSettings reads it back from the same key.
        MySettings.MSP07ResourceWorkGroupIDName = mResourceMessagingTypeName
        MySettings.MSP07ResourceCalendarIDName = mResourceCalendarIDName
        MySettings.MSP07ResourceStandardRateName = mResourceStandardRateName
        MySettings.MSP07ResourceStandardRateFormatName = mResourceStandardRateFormatName
        MySettings.MSP07ResourceOvertimeRateName = mResourceOvertimeRateName
        MySettings.MSP07ResourceOvertimeRateFormatName = mResourceOvertimeRateFormatName
        MySettings.MSP07ResourceAvailableFromName = mResourceAvailableFromName
        MySettings.MSP07ResourceAvailableToName = mResourceAvailableToName
        MySettings.MSP07ResourcePlannedValueName = mResourcePlannedValueName
        MySettings.MSP07ResourceEarnedValueName = mResourceEarnedValueName
        MySettings.MSP07ResourceActualCostName = mResourceActualCostName
        'Assignments
        MySettings.MSP07AssignmentsRecordName = mAssignmentsRecordName
        ' The setting key keeps the Assignement spelling of the field and property. Renaming one
        ' of the three means renaming the other two with it, or the code no longer compiles.
        MySettings.MSP07AssignementRecordName = mAssignementRecordName
        MySettings.MSP07AssignmentIDName = mAssignmentIDName
        MySettings.MSP07AssignmentTaskIDName = mAssignmentTaskIDName
        MySettings.MSP07AssignmentResourceIDName = mAssignmentResourceIDName
        ' This only clears the local reference. The values written above stay in My.Settings.
        MySettings = Nothing
    End Sub
    ''' <summary>
    ''' Copies stored settings over the field initializers. Any edits made through the properties
    ''' since the last SaveSettings are replaced.
    ''' </summary>
    Public Sub LoadSettings()
        ' There is no Try block here. A conversion failure propagates to the caller, and that
        ' includes the constructor.
        Dim MySettings As My.MySettings = My.Settings
        ' The project element names replace the initializer defaults. A stored empty name
        ' therefore turns off the matching lookup in XmlProjectRec.
        mProjectNameName = MySettings.MSP07ProjectNameName
        mProjectSaveVersionName = MySettings.MSP07ProjectSaveVersionName
        mProjectMinutesPerDayName = MySettings.MSP07ProjectMinutesPerDayName
        ' The stored minutes per day last only until XmlProjectRec runs with a non-blank name.
        ' That call replaces the value with the file's value or with conMinutesPerDay.
        mProjectMinutesPerDay = MySettings.MSP07ProjectMinutesPerDay
        ' These assign the fields directly, not through the properties. Loading settings therefore
        ' does not update conWorkMinutesPerDay or conWorkMinutesPerWeek7d.
        mProjectWorkMinutesPerDay = MySettings.MSP07ProjectWorkMinutesPerDay
        mProjectWorkMinutesPerWeek = MySettings.MSP07ProjectWorkMinutesPerWeek
        mProjectWorkDaysPerMonth = MySettings.MSP07ProjectWorkDaysPerMonth
        'Roles
        mUseCustomBandGroups = MySettings.MSP07UseCustomBandGroups
        mUseWbsForActivityBands = MySettings.MSP07UseWbsForActivityBands
        mWbsUidName = MySettings.MSP07WbsUidName
        mActivityCreatedDateName = MySettings.MSP07ActivityCreatedDateName
        'No settings for Activity ID Change required
        mActivitiesRecordName = MySettings.MSP07ActivitiesRecordName
        mActivityRecordName = MySettings.MSP07ActivityRecordName
        mActivitiesLastXMLFileName = MySettings.MSP07ActivitiesLastXmlFileName
        mActivitiesLastXMLFileLocation = MySettings.MSP07ActivitiesLastXMLFileLocation
        mActivityIDName = MySettings.MSP07ActivityIDName
        mActivityUidName = MySettings.MSP07ActivityUidName
        mActivityDescriptionName = MySettings.MSP07ActivityDescriptionName
        mActivityDurationTypeName = MySettings.MSP07ActivityDurationTypeName
        mPlannedDurationName = MySettings.MSP07PlannedDurationName
        mRemainingDurationName = MySettings.MSP07RemainingDurationName
        mActivityDurationUnits = MySettings.MSP07ActivityDurationUnits
        mPlannedStartName = MySettings.MSP07PlannedStartName
        mActualStartName = MySettings.MSP07ActualStartName
        mPlannedFinishName = MySettings.MSP07PlannedFinishName
        mActualFinishName = MySettings.MSP07ActualFinishName
        'No settings for Activity Planned Start Change required
        'No settings for Activity Actual Start Change required
        'No settings for Activity Planned Finish Change required
        'No settings for Activity Actual Finish Change required
        mActivityCalendarIdName = MySettings.MSP07ActivityCalendarIDName
        mActivityPlannedValueName = MySettings.MSP07ActivityPlannedValueName
        mActivityActualCostName = MySettings.MSP07ActivityActualCostName
        'Predecessors
        mPredecessorsXMLDataLocation = MySettings.MSP07PredecessorsXMLDataLocation
        mPredecessorIncludeRelationships = MySettings.MSP07PredecessorIncludeRelationships
        mPredecessorsLastXMLFileName = MySettings.MSP07PredecessorsLastXmlFileName
        mPredecessorsLastXMLFileLocation = MySettings.MSP07PredecessorsLastXMLFileLocation
        mPredecessorRecordName = MySettings.MSP07PredecessorRecordName
        mPredecessorActivityIDName = MySettings.MSP07PredecessorActivityIDName
        mPredecessorRelationTypeName = MySettings.MSP07PredecessorRelationTypeName
        mRelationLagUnitsName = MySettings.MSP07RelationLagUnitsName
        mPredecessorRelationLagDaysName = MySettings.MSP07PredecessorRelationLagDaysName
        mPredecessorRelationLagUnits = MySettings.MSP07RelationLagUnits
        mRelationTypeFS = MySettings.MSP07RelationTypeFS
        mRelationTypeFF = MySettings.MSP07RelationTypeFF
        mRelationTypeSS = MySettings.MSP07RelationTypeSS
        mRelationTypeSF = MySettings.MSP07RelationTypeSF
        'Calendars
        mCalendarsInclude = MySettings.MSP07CalendarsInclude
        mCalendarsXMLDataLocation = MySettings.MSP07CalendarsXMLDataLocation
        mCalendarsLastXMLFileName = MySettings.MSP07CalendarsLastXmlFileName
        mCalendarsLastXMLFileLocation = MySettings.MSP07CalendarsLastXmlFileLocation
        mCalendarsRecordName = MySettings.MSP07CalendarsRecordName
        mCalendarRecordName = MySettings.MSP07CalendarRecordName
        mCalendarIdName = MySettings.MSP07CalendarIDName
        mCalendarDescriptionName = MySettings.MSP07CalendarDescriptionName
        mCalendarIsDefaultFlagName = MySettings.MSP07CalendarIsDefaultFlagName
        mCalendarDefaultIDName = MySettings.MSP07CalendarDefaultIDName
        mCalendarWorkWeekRecordName = MySettings.MSP07CalendarWeekDaysRecordName
        mCalendarWorkDayRecordName = MySettings.MSP07CalendarWeekDayRecordName
        mCalendarExceptionDescriptionName = MySettings.MSP07CalendarExceptionDescriptionName
        mCalendarWorkDayTypeName = MySettings.MSP07CalendarWeekDayTypeName
        mCalendarIsWorkDayName = MySettings.MSP07CalendarIsWorkDayName
        mCalendarWorkTimesRecordName = MySettings.MSP07CalendarWorkTimesRecordName
        mCalendarWorkTimeRecordName = MySettings.MSP07CalendarWorkTimeRecordName
        mCalendarWorkTimeStartName = MySettings.MSP07CalendarWorkTimeStartName
        mCalendarWorkTimeFinishName = MySettings.MSP07CalendarWorkTimeFinishName
        mCalendarExceptionsRecordName = MySettings.MSP07CalendarExceptionsRecordName
        mCalendarExceptionRecordName = MySettings.MSP07CalendarExceptionRecordName
        mCalendarExceptionTimePeriodName = MySettings.MSP07CalendarExceptionTimePeriodName
        mCalendarExceptionTimePeriodFromName = MySettings.MSP07CalendarExceptionTimePeriodFromName
        mCalendarExceptionTimePeriodToName = MySettings.MSP07CalendarExceptionTimePeriodToName
        mCalendarExceptionTypeName = MySettings.MSP07CalendarExceptionTypeName
        mCalendarExceptionWorkDayName = MySettings.MSP07CalendarExceptionWorkDayName
        mCalendarExceptionWorkingTimesName = MySettings.MSP07CalendarExceptionWorkingTimesName
        mCalendarExceptionWorkingTimeName = MySettings.MSP07CalendarExceptionWorkingTimeName
        mCalendarExceptionWorkingTimeFromName = MySettings.MSP07CalendarExceptionWorkingTimeFromName
        mCalendarExceptionWorkingTimeToName = MySettings.MSP07CalendarExceptionWorkingTimeToName
        'Resources
        mResourcesInclude = MySettings.MSP07ResourcesInclude
        ' CInt converts the stored text. A stored value with a decimal part rounds, and empty or
        ' non-numeric text throws out of LoadSettings.
        mResourcesXMLDataLocation = CInt(MySettings.MSP07ResourcesXMLDataLocation)
        mResourcesLastXMLFileName = MySettings.MSP07ResourcesLastXmlFileName
        mResourcesLastXMLFileLocation = MySettings.MSP07ResourcesLastXmlFileLocation
        mResourceRecordsName = MySettings.MSP07ResourceRecordsName
        mResourceRecordName = MySettings.MSP07ResourceRecordName
        mResourceIdName = MySettings.MSP07ResourceIdName
        mResourceUidName = MySettings.MSP07ResourceUidName
        mResourceDescriptionName = MySettings.MSP07ResourceDescriptionName
        mResourceTypeName = MySettings.MSP07ResourceTypeName
        mResourceInitialsName = MySettings.MSP07ResourceInitialsName
        mResourceEmailName = MySettings.MSP07ResourceEmailName
        mResourceMessagingTypeName = MySettings.MSP07ResourceWorkGroupIDName
        mResourceGroupName = MySettings.MSP07ResourceGroupName
        mResourceCalendarIDName = MySettings.MSP07ResourceCalendarIDName
        mResourcePlannedValueName = MySettings.MSP07ResourcePlannedValueName
        mResourceEarnedValueName = MySettings.MSP07ResourceEarnedValueName
        mResourceActualCostName = MySettings.MSP07ResourceActualCostName
        mResourceStandardRateName = MySettings.MSP07ResourceStandardRateName
        mResourceStandardRateFormatName = MySettings.MSP07ResourceStandardRateFormatName
        mResourceOvertimeRateName = MySettings.MSP07ResourceOvertimeRateName
        mResourceOvertimeRateFormatName = MySettings.MSP07ResourceOvertimeRateFormatName
        mResourceAvailableFromName = MySettings.MSP07ResourceAvailableFromName
        mResourceAvailableToName = MySettings.MSP07ResourceAvailableToName
        'Assignments
        mAssignmentsRecordName = MySettings.MSP07AssignmentsRecordName
        mAssignementRecordName = MySettings.MSP07AssignementRecordName
        mAssignmentIDName = MySettings.MSP07AssignmentIDName
        mAssignmentTaskIDName = MySettings.MSP07AssignmentTaskIDName
        mAssignmentResourceIDName = MySettings.MSP07AssignmentResourceIDName
        MySettings = Nothing
    End Sub
    ''' <summary>
    ''' The value is stored and returned only. No calendar record is read by any member of this
    ''' class.
    ''' </summary>
    Public Property CalendarsInclude() As Boolean
        Get
            Return mCalendarsInclude
        End Get
        Set(ByVal value As Boolean)
            mCalendarsInclude = value
        End Set
    End Property
    Public Property ActivitiesRecordName() As String
        Get
            Return mActivitiesRecordName
        End Get
        Set(ByVal value As String)
            mActivitiesRecordName = value
        End Set
    End Property
    Public Property ActivityRecordName() As String
        Get
            Return mActivityRecordName
        End Get
        Set(ByVal value As String)
            mActivityRecordName = value
        End Set
    End Property
    Public Property ActivityDescriptionName() As String
        Get
            Return mActivityDescriptionName
        End Get
        Set(ByVal value As String)
            mActivityDescriptionName = value
        End Set
    End Property
    Public Property ActivityDescription() As String
        Get
            Return mActivityDescription
        End Get
        Set(ByVal value As String)
            mActivityDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Set only by XmlActivityRec. It is 0 when the ID element is missing.
    ''' </summary>
    Public ReadOnly Property ActivityID() As Long
        Get
            Return mActivityID
        End Get
    End Property
    ''' <summary>
    ''' XmlActivityRec fills this as a Long from the UID element, or 0 when the element is missing.
    ''' It stays unchanged when ActivityUidName is blank.
    ''' </summary>
    Public Property ActivityUID() As Long
        Get
            Return mActivityUID
        End Get
        Set(ByVal value As Long)
            mActivityUID = value
        End Set
    End Property
    Public Property ActivityGUID() As Guid
        Get
            Return mActivityGUID
        End Get
        Set(ByVal value As Guid)
            mActivityGUID = value
        End Set
    End Property
    Public Property DurationType() As Integer
        Get
            Return mDurationType
        End Get
        Set(ByVal value As Integer)
            mDurationType = value
        End Set
    End Property

    Public Property ActivityDurationTypeName() As String
        Get
            Return mActivityDurationTypeName
        End Get
        Set(ByVal value As String)
            mActivityDurationTypeName = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the code XmlActivityRec read from the duration type element, or 0 when that element is
    ''' missing.
    ''' </summary>
    Public Property ActivityDurationType() As Integer
        Get
            Return mActivityDurationType
        End Get
        Set(ByVal value As Integer)
            mActivityDurationType = value
        End Set
    End Property
    ''' <summary>
    ''' All accepted units produce minutes. This value only decides whether a task record is
    ''' rejected with a message.
    ''' </summary>
    Public Property ActivityDurationUnits() As DalreliaGeneral.eMSP07DurationUnits
        Get
            Return mActivityDurationUnits
        End Get
        Set(ByVal value As DalreliaGeneral.eMSP07DurationUnits)
            mActivityDurationUnits = value
        End Set
    End Property

    Public Property ActivityGUIDName() As String
        Get
            Return mActivityGUIDName
        End Get
        Set(ByVal value As String)
            mActivityGUIDName = value
        End Set
    End Property
    Public Property ActivityUidName() As String
        Get
            Return mActivityUidName
        End Get
        Set(ByVal value As String)
            mActivityUidName = value
        End Set
    End Property
    Public Property ActivityPlannedValueName() As String
        Get
            Return mActivityPlannedValueName
        End Get
        Set(ByVal value As String)
            mActivityPlannedValueName = value
        End Set
    End Property
    ''' <summary>
    ''' This value is a String, unlike the Single resource values, and it is set only through this
    ''' property.
    ''' </summary>
    Public Property ActivityPlannedValue() As String
        Get
            Return mActivityPlannedValue
        End Get
        Set(ByVal value As String)
            mActivityPlannedValue = value
        End Set
    End Property
    Public Property ActivityActualCostName() As String
        Get
            Return mActivityActualCostName
        End Get
        Set(ByVal value As String)
            mActivityActualCostName = value
        End Set
    End Property
    Public Property ActivityActualCost() As String
        Get
            Return mActivityActualCost
        End Get
        Set(ByVal value As String)
            mActivityActualCost = value
        End Set
    End Property

    ''' <summary>
    ''' Date.MaxValue means no usable start was found.
    ''' </summary>
    Public Property Start() As Date
        Get
            Return mStart
        End Get
        Set(ByVal value As Date)
            mStart = value
        End Set
    End Property
    ''' <summary>
    ''' Date.MinValue means no usable finish was found.
    ''' </summary>
    Public Property Finish() As Date
        Get
            Return mFinish
        End Get
        Set(ByVal value As Date)
            mFinish = value
        End Set
    End Property
    ''' <summary>
    ''' Picks the start date for one task record and sets mStartIsActualDate to match. The actual
    ''' start is tried first. The planned start is read only when the actual element is missing or
    ''' its text is empty. Any start that cannot be found or parsed comes back as Date.MaxValue.
    ''' </summary>
    Public Function MSP07XmlStartDate(ByVal pXMLRec As XElement) As Date
        ' sDate starts empty so the Catch can tell a failure that came before any element text was
        ' read from one that came after.
        Dim sDate As String = ""
        Dim dDateValue As Double
        Dim dt As Date
        Dim xs As XElement
        Dim iPos As Integer
        Dim i As Integer
        Dim ex As Exception
        Dim sDateParts() As String
        Dim s3 As String
        ' Nothing for a Date gives the type's default value. Every path inside the Try then
        ' replaces it with a parsed date or the MaxValue sentinel.
        MSP07XmlStartDate = Nothing
        Try
            ' The flag is cleared before any parsing. Because of that, a record with no usable
            ' actual start never inherits True from the record read before it.
            mStartIsActualDate = False
            ' When no actual-start element name is configured, the planned start is skipped too
            ' and the result is Date.MaxValue. Both names must be set for the planned fallback to
            ' be used.
            If mActualStartName <> "" Then
                xs = pXMLRec.Element(MSP07ns + mActualStartName)
                If Not xs Is Nothing Then
                    sDate = xs.Value
                    If sDate <> "" Then
                        ' IsDate and CDate both parse with the current culture. Text accepted here
                        ' keeps its time of day, unlike text that only passes through the
                        ' space-split step below.
                        If IsDate(sDate) Then
                            dt = CDate(sDate)
                            mStartIsActualDate = True
                        ElseIf IsNumeric(sDate) Then
                            ' Numeric text is read as an OLE Automation date. The integer part
                            ' counts days from that format's base, and the fraction is the time of
                            ' day, so a fraction of 0.5 adds twelve hours.
                            dDateValue = CDbl(sDate)
                            dt = DateTime.FromOADate(dDateValue)
                            mStartIsActualDate = True
                        Else
                            'probably has a date and time - separated by a space
                            sDate = Trim(sDate)
                            ' Trim runs first so that leading spaces cannot make InStr return 1.
                            ' Worked case: "abc def" gives iPos 4, and Left then keeps "abc".
                            iPos = InStr(sDate, " ")
                            If iPos > 0 Then
                                ' Keeps only the text before the first space, so "yyyy-MM-dd
                                ' HH:mm" becomes "yyyy-MM-dd" and the time is dropped. If even
                                ' that part fails IsDate, sDate is still not empty. In that case
                                ' the planned start is not consulted and the result stays
                                ' Date.MaxValue.
                                sDate = Left(sDate, iPos - 1)
                                If IsDate(sDate) Then
                                    dt = CDate(sDate)
                                    mStartIsActualDate = True
                                Else
                                    dt = Date.MaxValue
                                End If
                            Else
                                dt = Date.MaxValue
                            End If
                        End If
                    End If
                End If
                ' sDate is empty only when the actual element is missing or empty. Any non-empty
                ' actual text, even unparseable text, skips the planned start.
                If sDate = "" Then
                    ' Whitespace-only actual text is trimmed to empty in the space-split branch.
                    ' It therefore reaches the planned start, just like a missing or empty actual
                    ' element.
                    If mPlannedStartName <> "" Then
                        xs = pXMLRec.Element(MSP07ns + mPlannedStartName)
                        If Not xs Is Nothing Then
                            sDate = xs.Value
                            If sDate <> "" Then
                                ' The planned branch repeats the actual-start parsing, but it
                                ' leaves mStartIsActualDate False even when it succeeds.
                                If IsDate(sDate) Then
                                    dt = CDate(sDate)
                                ElseIf IsNumeric(sDate) Then
                                    dDateValue = CDbl(sDate)
                                    dt = DateTime.FromOADate(dDateValue)
                                Else
                                    'probably has a date and time - separated by a space
                                    sDate = Trim(sDate)
                                    iPos = InStr(sDate, " ")
                                    If iPos > 0 Then
                                        sDate = Left(sDate, iPos - 1)
                                        If IsDate(sDate) Then
                                            dt = CDate(sDate)
                                        Else
                                            dt = Date.MaxValue
                                        End If
                                    Else
                                        dt = Date.MaxValue
                                    End If
                                End If
                            Else
                                ' An empty planned element and a missing one both give the
                                ' MaxValue sentinel.
                                dt = Date.MaxValue
                            End If
                        Else
                            dt = Date.MaxValue
                        End If
                    Else
                        dt = Date.MaxValue
                    End If
                End If
            Else
                dt = Date.MaxValue
            End If
            ' This line is inside the Try. When an exception is thrown it is skipped, and the
            ' Catch alone sets the function result.
            MSP07XmlStartDate = dt
        Catch ex
            ' sDate is empty here when the failure came before any text was read, for example when
            ' pXMLRec is Nothing and the Element call throws.
            If sDate = "" Then
                MSP07XmlStartDate = Date.MaxValue
            Else
                ' Split with a limit of 2 followed by Join with its default space delimiter
                ' rebuilds the same text. This retries IsDate on sDate exactly as it stood when
                ' the exception was thrown. mStartIsActualDate may already be True at this point.
                sDateParts = Split(sDate, " ", 2)
                If sDateParts.Length > 0 Then
                    s3 = Join(sDateParts)
                    ' Worked case: numeric text such as 99999999 is outside the range FromOADate
                    ' accepts, so that call throws. IsDate rejects the same digits here, and the
                    ' result is Date.MaxValue.
                    If IsDate(s3) Then
                        MSP07XmlStartDate = CDate(s3)
                    Else
                        MSP07XmlStartDate = Date.MaxValue
                    End If
                Else
                    MSP07XmlStartDate = Date.MaxValue
                End If
            End If
        End Try
    End Function
    ''' <summary>
    ''' True only when Start came from the actual-start element.
    ''' </summary>
    Public Property StartIsActualDate() As Boolean
        Get
            Return mStartIsActualDate
        End Get
        Set(ByVal value As Boolean)
            mStartIsActualDate = value
        End Set
    End Property
    ''' <summary>
    ''' True only when Finish came from the actual-finish element.
    ''' </summary>
    Public Property FinishIsActualDate() As Boolean
        Get
            Return mFinishIsActualDate
        End Get
        Set(ByVal value As Boolean)
            mFinishIsActualDate = value
        End Set
    End Property
    ''' <summary>
    ''' Mirrors MSP07XmlStartDate for finish dates. The actual finish wins, and the planned finish
    ''' is read only when the actual text is empty or missing. The sentinel here is Date.MinValue
    ''' instead of MaxValue.
    ''' </summary>
    Public Function MSP07XmlFinishDate(ByVal pXMLRec As XElement) As Date
        Dim sDate As String = ""
        Dim dDateValue As Double
        Dim dt As Date
        Dim xs As XElement
        Dim iPos As Integer
        Dim i As Integer
        Dim ex As Exception
        Dim sDateParts() As String
        Dim s3 As String
        MSP07XmlFinishDate = Nothing
        Try
            ' The flag is cleared first, as in the start helper. A finish that falls back to the
            ' planned element or to the sentinel therefore never reports True.
            mFinishIsActualDate = False
            ' Starts at MinValue so every path that does not assign a parsed date returns the
            ' finish sentinel.
            dt = Date.MinValue
            ' A blank actual-finish name skips the planned finish too, and the result is
            ' Date.MinValue.
            If mActualFinishName <> "" Then
                xs = pXMLRec.Element(MSP07ns + mActualFinishName)
                If Not xs Is Nothing Then
                    sDate = xs.Value
                    If sDate <> "" Then
                        If IsDate(sDate) Then
                            dt = CDate(sDate)
                            mFinishIsActualDate = True
                        ElseIf IsNumeric(sDate) Then
                            dDateValue = CDbl(sDate)
                            dt = DateTime.FromOADate(dDateValue)
                            mFinishIsActualDate = True
                        Else
                            'probably has a date and time - separated by a space
                            sDate = Trim(sDate)
                            iPos = InStr(sDate, " ")
                            If iPos > 0 Then
                                sDate = Left(sDate, iPos - 1)
                                If IsDate(sDate) Then
                                    dt = CDate(sDate)
                                    mFinishIsActualDate = True
                                Else
                                    dt = Date.MinValue
                                End If
                            Else
                                dt = Date.MinValue
                            End If
                        End If
                    End If
                End If
                ' The same rule as for start applies here. Whitespace-only actual text is trimmed
                ' to empty in the space-split branch and so falls through to the planned finish.
                If sDate = "" Then
                    If mPlannedFinishName <> "" Then
                        xs = pXMLRec.Element(MSP07ns + mPlannedFinishName)
                        If Not xs Is Nothing Then
                            sDate = xs.Value
                            If sDate <> "" Then
                                If IsDate(sDate) Then
                                    dt = CDate(sDate)
                                ElseIf IsNumeric(sDate) Then
                                    dDateValue = CDbl(sDate)
                                    dt = DateTime.FromOADate(dDateValue)
                                Else
                                    'probably has a date and time - separated by a space
                                    sDate = Trim(sDate)
                                    iPos = InStr(sDate, " ")
                                    If iPos > 0 Then
                                        sDate = Left(sDate, iPos - 1)
                                        If IsDate(sDate) Then
                                            dt = CDate(sDate)
                                        Else
                                            dt = Date.MinValue
                                        End If
                                    Else
                                        dt = Date.MinValue
                                    End If
                                End If
                            Else
                                dt = Date.MinValue
                            End If
                        Else
                            dt = Date.MinValue
                        End If
                    Else
                        dt = Date.MinValue
                    End If
                End If
            Else
                dt = Date.MinValue
            End If
        Catch ex
            ' Each branch exits here. Without that, the assignment below the Try would overwrite
            ' the result with dt.
            If sDate = "" Then
                MSP07XmlFinishDate = Date.MinValue
                Exit Function
            Else
                sDateParts = Split(sDate, " ", 2)
                If sDateParts.Length > 0 Then
                    s3 = Join(sDateParts)
                    If IsDate(s3) Then
                        MSP07XmlFinishDate = CDate(s3)
                        Exit Function
                    Else
                        MSP07XmlFinishDate = Date.MinValue
                        Exit Function
                    End If
                Else
                    MSP07XmlFinishDate = Date.MinValue
                    Exit Function
                End If
            End If
        End Try
        ' Reached only when no exception was thrown.
        MSP07XmlFinishDate = dt
    End Function
    Public Property PredecessorsXMLDataLocation() As DalreliaGeneral.eMSP07XMLDataLocation
        Get
            Return mPredecessorsXMLDataLocation
        End Get
        Set(ByVal value As DalreliaGeneral.eMSP07XMLDataLocation)
            mPredecessorsXMLDataLocation = value
        End Set
    End Property
    Public Property CodesXMLDataLocation() As DalreliaGeneral.eMSP07XMLDataLocation
        Get
            Return mCodesXMLDataLocation
        End Get
        Set(ByVal value As DalreliaGeneral.eMSP07XMLDataLocation)
            mCodesXMLDataLocation = value
        End Set
    End Property

    Public Property CalendarsXMLDataLocation() As DalreliaGeneral.eMSP07XMLDataLocation
        Get
            Return mCalendarsXMLDataLocation
        End Get
        Set(ByVal value As DalreliaGeneral.eMSP07XMLDataLocation)
            mCalendarsXMLDataLocation = value
        End Set
    End Property
    ''' <summary>
    ''' The calendar file name and folder are saved under the Calendars setting keys, and
    ''' CalendarsLastXMLFilePath rebuilds the full path from them.
    ''' </summary>
    Public Property CalendarsLastXMLFileName() As String
        Get
            Return mCalendarsLastXMLFileName
        End Get
        Set(ByVal value As String)
            mCalendarsLastXMLFileName = value
        End Set
    End Property
    Public Property CalendarsLastXMLFileLocation() As String
        Get
            Return mCalendarsLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mCalendarsLastXMLFileLocation = value
        End Set
    End Property
    ''' <summary>
    ''' Joins the location and file name with a backslash. A location that already ends in a
    ''' backslash gives a doubled separator, and two empty values give "\".
    ''' </summary>
    Public ReadOnly Property CalendarsLastXMLFilePath() As String
        Get
            Return mCalendarsLastXMLFileLocation & "\" & mCalendarsLastXMLFileName
        End Get
    End Property
    Public Property ResourcesXMLDataLocation() As DalreliaGeneral.eMSP07XMLDataLocation
        Get
            Return mResourcesXMLDataLocation
        End Get
        Set(ByVal value As DalreliaGeneral.eMSP07XMLDataLocation)
            mResourcesXMLDataLocation = value
        End Set
    End Property
    Public Property ResourcesLastXMLFileName() As String
        Get
            Return mResourcesLastXMLFileName
        End Get
        Set(ByVal value As String)
            mResourcesLastXMLFileName = value
        End Set
    End Property
    Public Property ResourcesLastXMLFileLocation() As String
        Get
            Return mResourcesLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mResourcesLastXMLFileLocation = value
        End Set
    End Property
    ''' <summary>
    ''' Built the same way as the calendars path.
    ''' </summary>
    Public ReadOnly Property ResourcesLastXMLFilePath() As String
        Get
            Return mResourcesLastXMLFileLocation & "\" & mResourcesLastXMLFileName
        End Get
    End Property
    Public Property ActivitiesLastXMLFileName() As String
        Get
            Return mActivitiesLastXMLFileName
        End Get
        Set(ByVal value As String)
            mActivitiesLastXMLFileName = value
        End Set
    End Property
    Public Property ActivitiesLastXMLFileLocation() As String
        Get
            Return mActivitiesLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mActivitiesLastXMLFileLocation = value
        End Set
    End Property
    ''' <summary>
    ''' Built the same way as the calendars path.
    ''' </summary>
    Public ReadOnly Property ActivitysLastXMLFilePath() As String
        Get
            Return mActivitiesLastXMLFileLocation & "\" & mActivitiesLastXMLFileName
        End Get
    End Property
    Public Property PredecessorsLastXMLFileName() As String
        Get
            Return mPredecessorsLastXMLFileName
        End Get
        Set(ByVal value As String)
            mPredecessorsLastXMLFileName = value
        End Set
    End Property
    Public Property PredecessorsLastXMLFileLocation() As String
        Get
            Return mPredecessorsLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mPredecessorsLastXMLFileLocation = value
        End Set
    End Property
    ''' <summary>
    ''' Built the same way as the calendars path.
    ''' </summary>
    Public ReadOnly Property PredecessorsLastXMLFilePath() As String
        Get
            Return mPredecessorsLastXMLFileLocation & "\" & mPredecessorsLastXMLFileName
        End Get
    End Property
    Public Property PredecessorRecordName() As String
        Get
            Return mPredecessorRecordName
        End Get
        Set(ByVal value As String)
            mPredecessorRecordName = value
        End Set
    End Property
    Public Property PredecessorActivityIDName() As String
        Get
            Return mPredecessorActivityIDName
        End Get
        Set(ByVal value As String)
            mPredecessorActivityIDName = value
        End Set
    End Property

    Public Property PredecessorRelationTypeName() As String
        Get
            Return mPredecessorRelationTypeName
        End Get
        Set(ByVal value As String)
            mPredecessorRelationTypeName = value
        End Set
    End Property

    Public Property PredecessorRelationLagDaysName() As String
        Get
            Return mPredecessorRelationLagDaysName
        End Get
        Set(ByVal value As String)
            mPredecessorRelationLagDaysName = value
        End Set
    End Property
    Public Property PredecessorRelationLagUnits() As DalreliaGeneral.eMSP07DurationUnits
        Get
            Return mPredecessorRelationLagUnits
        End Get
        Set(ByVal value As DalreliaGeneral.eMSP07DurationUnits)
            mPredecessorRelationLagUnits = value
        End Set
    End Property
    ''' <summary>
    ''' Maps a file relationship code to the application's relationship type. The code is compared
    ''' with the configured values in the order SS, FS, FF, SF, so if two settings share a number
    ''' the earlier case wins. An unmatched code becomes FinishToStart.
    ''' </summary>
    Public Function DalreliaLinkType(ByVal pMSP07LinkType As Integer) As DalreliaGeneral.eRelationType
        ' 0   Finish-To-Finish (FF)
        '1   Finish-To-Start (FS)
        '2   Start-To-Finish (SF)
        '3   Start-To-Start (SS)
        Select Case pMSP07LinkType
            ' The Case expressions read the current field values on every call. A change made
            ' through RelationTypeSS or the other three properties applies to the next mapping at
            ' once.
            Case Is = mRelationTypeSS
                Return DalreliaGeneral.eRelationType.StartToStart
            Case Is = mRelationTypeFS
                Return DalreliaGeneral.eRelationType.FinishToStart
            Case Is = mRelationTypeFF
                Return DalreliaGeneral.eRelationType.FinishToFinish
            Case Is = mRelationTypeSF
                Return DalreliaGeneral.eRelationType.StartToFinish
            Case Else
                ' Worked case: with FS 1, FF 0, SS 3 and SF 2, an input of 5 matches none of them
                ' and returns FinishToStart, the same result as an input of 1.
                Return DalreliaGeneral.eRelationType.FinishToStart
        End Select
    End Function
    Public Property RelationTypeFS() As Integer
        Get
            Return mRelationTypeFS
        End Get
        Set(value As Integer)
            mRelationTypeFS = value
        End Set
    End Property
    Public Property RelationLagUnitsName() As String
        Get
            Return mRelationLagUnitsName
        End Get
        Set(ByVal value As String)
            mRelationLagUnitsName = value
        End Set
    End Property
    Public Property RelationTypeFF() As Integer
        Get
            Return mRelationTypeFF
        End Get
        Set(value As Integer)
            mRelationTypeFF = value
        End Set
    End Property

    Public Property RelationTypeSS() As Integer
        Get
            Return mRelationTypeSS
        End Get
        Set(value As Integer)
            mRelationTypeSS = value
        End Set
    End Property

    Public Property RelationTypeSF() As Integer
        Get
            Return mRelationTypeSF
        End Get
        Set(value As Integer)
            mRelationTypeSF = value
        End Set
    End Property

    Public Property PredecessorIncludeRelationships() As Boolean
        Get
            Return mPredecessorIncludeRelationships
        End Get
        Set(ByVal value As Boolean)
            mPredecessorIncludeRelationships = value
        End Set
    End Property
    ''' <summary>
    ''' This switch is only stored and returned. It is not persisted, so every new instance starts
    ''' with it False.
    ''' </summary>
    Public Property CodeIncludeActivityCodes() As Boolean
        Get
            Return mCodeIncludeActivityCodes
        End Get
        Set(ByVal value As Boolean)
            mCodeIncludeActivityCodes = value
        End Set
    End Property

    Public Property CalendarIsDefaultFlagName() As String
        Get
            Return mCalendarIsDefaultFlagName
        End Get
        Set(ByVal value As String)
            mCalendarIsDefaultFlagName = value
        End Set
    End Property
    Public Property CalendarIdName() As String
        Get
            Return mCalendarIdName
        End Get
        Set(ByVal value As String)
            mCalendarIdName = value
        End Set
    End Property
    Public Property CalendarDescriptionName() As String
        Get
            Return mCalendarDescriptionName
        End Get
        Set(ByVal value As String)
            mCalendarDescriptionName = value
        End Set
    End Property
    Public Property CalendarRecordName() As String
        Get
            Return mCalendarRecordName
        End Get
        Set(ByVal value As String)
            mCalendarRecordName = value
        End Set
    End Property
    Public Property CalendarExceptionsRecordName() As String
        Get
            Return mCalendarExceptionsRecordName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionsRecordName = value
        End Set
    End Property
    Public Property CalendarExceptionRecordName() As String
        Get
            Return mCalendarExceptionRecordName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionRecordName = value
        End Set
    End Property
    Public Property CalendarExceptionTimePeriodName() As String
        Get
            Return mCalendarExceptionTimePeriodName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionTimePeriodName = value
        End Set
    End Property
    Public Property CalendarExceptionTimePeriodFromName() As String
        Get
            Return mCalendarExceptionTimePeriodFromName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionTimePeriodFromName = value
        End Set
    End Property
    Public Property CalendarExceptionTimePeriodToName() As String
        Get
            Return mCalendarExceptionTimePeriodToName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionTimePeriodToName = value
        End Set
    End Property

    Public Property CalendarExceptionDescriptionName() As String
        Get
            Return mCalendarExceptionDescriptionName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionDescriptionName = value
        End Set
    End Property

    Public Property CalendarExceptionTypeName() As String
        Get
            Return mCalendarExceptionTypeName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionTypeName = value
        End Set
    End Property

    Public Property CalendarWorkWeekRecordName() As String
        Get
            Return mCalendarWorkWeekRecordName
        End Get
        Set(ByVal value As String)
            mCalendarWorkWeekRecordName = value
        End Set
    End Property
    Public Property CalendarWorkTimeRecordName() As String
        Get
            Return mCalendarWorkTimeRecordName
        End Get
        Set(ByVal value As String)
            mCalendarWorkTimeRecordName = value
        End Set
    End Property

    Public Property CalendarExceptionWorkDayName() As String
        Get
            Return mCalendarExceptionWorkDayName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionWorkDayName = value
        End Set
    End Property

    Public Property CalendarExceptionWorkingTimesName() As String
        Get
            Return mCalendarExceptionWorkingTimesName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionWorkingTimesName = value
        End Set
    End Property
    Public Property CalendarExceptionWorkingTimeName() As String
        Get
            Return mCalendarExceptionWorkingTimeName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionWorkingTimeName = value
        End Set
    End Property
    Public Property CalendarExceptionWorkingTimeFromName() As String
        Get
            Return mCalendarExceptionWorkingTimeFromName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionWorkingTimeFromName = value
        End Set
    End Property
    Public Property CalendarExceptionWorkingTimeToName() As String
        Get
            Return mCalendarExceptionWorkingTimeToName
        End Get
        Set(ByVal value As String)
            mCalendarExceptionWorkingTimeToName = value
        End Set
    End Property

    Public Property CalendarsRecordName() As String
        Get
            Return mCalendarsRecordName
        End Get
        Set(ByVal value As String)
            mCalendarsRecordName = value
        End Set
    End Property
    Public Property CalendarDefaultIDName() As String
        Get
            Return mCalendarDefaultIDName
        End Get
        Set(ByVal value As String)
            mCalendarDefaultIDName = value
        End Set
    End Property


    Public Property CalendarWorkDayTypeName() As String
        Get
            Return mCalendarWorkDayTypeName
        End Get
        Set(ByVal value As String)
            mCalendarWorkDayTypeName = value
        End Set
    End Property

    Public Property CalendarWorkDayRecordName() As String
        Get
            Return mCalendarWorkDayRecordName
        End Get
        Set(ByVal value As String)
            mCalendarWorkDayRecordName = value
        End Set
    End Property
    Public Property CalendarIsWorkDayName() As String
        Get
            Return mCalendarIsWorkDayName
        End Get
        Set(ByVal value As String)
            mCalendarIsWorkDayName = value
        End Set
    End Property
    Public Property CalendarWorkTimesRecordName() As String
        Get
            Return mCalendarWorkTimesRecordName
        End Get
        Set(ByVal value As String)
            mCalendarWorkTimesRecordName = value
        End Set
    End Property

    Public Property CalendarWorkTimeFinishName() As String
        Get
            Return mCalendarWorkTimeFinishName
        End Get
        Set(ByVal value As String)
            mCalendarWorkTimeFinishName = value
        End Set
    End Property
    Public Property CalendarWorkTimeStartName() As String
        Get
            Return mCalendarWorkTimeStartName
        End Get
        Set(ByVal value As String)
            mCalendarWorkTimeStartName = value
        End Set
    End Property

    ''' <summary>
    ''' The resource include switch is persisted. XmlResourceRec parses a record whether this is
    ''' True or False.
    ''' </summary>
    Public Property ResourcesInclude() As Boolean
        Get
            Return mResourcesInclude
        End Get
        Set(ByVal value As Boolean)
            mResourcesInclude = value
        End Set
    End Property
    Public Property ResourceRecordsName() As String
        Get
            Return mResourceRecordsName
        End Get
        Set(ByVal value As String)
            mResourceRecordsName = value
        End Set
    End Property
    Public Property ResourceRecordName() As String
        Get
            Return mResourceRecordName
        End Get
        Set(ByVal value As String)
            mResourceRecordName = value
        End Set
    End Property
    ''' <summary>
    ''' Persisted, but XmlResourceRec identifies resources by the UID element and never reads this
    ''' ID element. ResourceId therefore changes only through its setter.
    ''' </summary>
    Public Property ResourceIdName() As String
        Get
            Return mResourceIdName
        End Get
        Set(ByVal value As String)
            mResourceIdName = value
        End Set
    End Property
    Public Property ResourceEmailName() As String
        Get
            Return mResourceEmailName
        End Get
        Set(ByVal value As String)
            mResourceEmailName = value
        End Set
    End Property
    Public Property ResourceMessagingTypeName() As String
        Get
            Return mResourceMessagingTypeName
        End Get
        Set(ByVal value As String)
            mResourceMessagingTypeName = value
        End Set
    End Property
    ''' <summary>
    ''' The group name is persisted, but XmlResourceRec reads no group element. ResourceGroup is set
    ''' only through its property.
    ''' </summary>
    Public Property ResourceGroupName() As String
        Get
            Return mResourceGroupName
        End Get
        Set(ByVal value As String)
            mResourceGroupName = value
        End Set
    End Property
    Public Property ResourceGroup() As String
        Get
            Return mResourceGroup
        End Get
        Set(ByVal value As String)
            mResourceGroup = value
        End Set
    End Property

    Public Property ResourceStandardRateName() As String
        Get
            Return mResourceStandardRateName
        End Get
        Set(ByVal value As String)
            mResourceStandardRateName = value
        End Set
    End Property
    Public Property ResourceStandardRateFormatName() As String
        Get
            Return mResourceStandardRateFormatName
        End Get
        Set(ByVal value As String)
            mResourceStandardRateFormatName = value
        End Set
    End Property
    Public Property ResourceOvertimeRateName() As String
        Get
            Return mResourceOvertimeRateName
        End Get
        Set(ByVal value As String)
            mResourceOvertimeRateName = value
        End Set
    End Property
    Public Property ResourceOvertimeRateFormatName() As String
        Get
            Return mResourceOvertimeRateFormatName
        End Get
        Set(ByVal value As String)
            mResourceOvertimeRateFormatName = value
        End Set
    End Property
    Public Property ResourceAvailableFromName() As String
        Get
            Return mResourceAvailableFromName
        End Get
        Set(ByVal value As String)
            mResourceAvailableFromName = value
        End Set
    End Property
    Public Property ResourceAvailableToName() As String
        Get
            Return mResourceAvailableToName
        End Get
        Set(ByVal value As String)
            mResourceAvailableToName = value
        End Set
    End Property
    Public Property ResourceUidName() As String
        Get
            Return mResourceUidName
        End Get
        Set(ByVal value As String)
            mResourceUidName = value
        End Set
    End Property

    Public Property ResourceDescriptionName() As String
        Get
            Return mResourceDescriptionName
        End Get
        Set(ByVal value As String)
            mResourceDescriptionName = value
        End Set
    End Property

    Public Property ResourceTypeName() As String
        Get
            Return mResourceTypeName
        End Get
        Set(ByVal value As String)
            mResourceTypeName = value
        End Set
    End Property
    Public Property ResourceInitialsName() As String
        Get
            Return mResourceInitialsName
        End Get
        Set(ByVal value As String)
            mResourceInitialsName = value
        End Set
    End Property
    Public Property ResourceCalendarIDName() As String
        Get
            Return mResourceCalendarIDName
        End Get
        Set(ByVal value As String)
            mResourceCalendarIDName = value
        End Set
    End Property
    Public Property ResourcePlannedValueName() As String
        Get
            Return mResourcePlannedValueName
        End Get
        Set(ByVal value As String)
            mResourcePlannedValueName = value
        End Set
    End Property
    Public Property ResourceEarnedValueName() As String
        Get
            Return mResourceEarnedValueName
        End Get
        Set(ByVal value As String)
            mResourceEarnedValueName = value
        End Set
    End Property
    Public Property ResourceActualCostName() As String
        Get
            Return mResourceActualCostName
        End Get
        Set(ByVal value As String)
            mResourceActualCostName = value
        End Set
    End Property

    ''' <summary>
    ''' ResourceId is separate from ResourceUid and is not filled by XmlResourceRec. Only
    ''' ResourceUid reflects the file.
    ''' </summary>
    Public Property ResourceId() As Integer
        Get
            Return mResourceId
        End Get
        Set(ByVal value As Integer)
            mResourceId = value
        End Set
    End Property
    Public Property ResourceEmail() As String
        Get
            Return mResourceEmail
        End Get
        Set(ByVal value As String)
            mResourceEmail = value
        End Set
    End Property
    Public Property ResourceMessagingType() As DalreliaGeneral.eResourceMessaging
        Get
            Return mResourceMessagingType
        End Get
        Set(ByVal value As DalreliaGeneral.eResourceMessaging)
            mResourceMessagingType = value
        End Set
    End Property
    Public Property ResourceStandardRate() As Single
        Get
            Return mResourceStandardRate
        End Get
        Set(ByVal value As Single)
            mResourceStandardRate = value
        End Set
    End Property
    Public Property ResourceStandardRateFormat() As DalreliaGeneral.eFixedWorkAmountUnits
        Get
            Return mResourceStandardRateFormat
        End Get
        Set(ByVal value As DalreliaGeneral.eFixedWorkAmountUnits)
            mResourceStandardRateFormat = value
        End Set
    End Property

    Public Property ResourceOvertimeRate() As Single
        Get
            Return mResourceOvertimeRate
        End Get
        Set(ByVal value As Single)
            mResourceOvertimeRate = value
        End Set
    End Property
    Public Property ResourceOvertimeRateFormat() As DalreliaGeneral.eFixedWorkAmountUnits
        Get
            Return mResourceOvertimeRateFormat
        End Get
        Set(ByVal value As DalreliaGeneral.eFixedWorkAmountUnits)
            mResourceOvertimeRateFormat = value
        End Set
    End Property

    ''' <summary>
    ''' Date.MaxValue means the available-from element was missing.
    ''' </summary>
    Public Property ResourceAvailableFrom() As Date
        Get
            Return mResourceAvailableFrom
        End Get
        Set(ByVal value As Date)
            mResourceAvailableFrom = value
        End Set
    End Property
    ''' <summary>
    ''' Date.MinValue means the available-to element was missing.
    ''' </summary>
    Public Property ResourceAvailableTo() As Date
        Get
            Return mResourceAvailableTo
        End Get
        Set(ByVal value As Date)
            mResourceAvailableTo = value
        End Set
    End Property
    ''' <summary>
    ''' 0 after XmlResourceRec means the record was skipped and the other resource fields are stale.
    ''' </summary>
    Public Property ResourceUid() As Integer
        Get
            Return mResourceUid
        End Get
        Set(ByVal value As Integer)
            mResourceUid = value
        End Set
    End Property
    Public Property ResourceDescription() As String
        Get
            Return mResourceDescription
        End Get
        Set(ByVal value As String)
            mResourceDescription = value
        End Set
    End Property

    Public Property ResourceType() As DalreliaGeneral.eResourceType
        Get
            Return mResourceType
        End Get
        Set(ByVal value As DalreliaGeneral.eResourceType)
            mResourceType = value
        End Set
    End Property
    Public Property ResourceInitials() As String
        Get
            Return mResourceInitials
        End Get
        Set(ByVal value As String)
            mResourceInitials = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text. A missing calendar element gives "0".
    ''' </summary>
    Public Property ResourceCalendarID() As String
        Get
            Return mResourceCalendarID
        End Get
        Set(ByVal value As String)
            mResourceCalendarID = value
        End Set
    End Property
    Public Property ResourcePlannedValue() As Single
        Get
            Return mResourcePlannedValue
        End Get
        Set(ByVal value As Single)
            mResourcePlannedValue = value
        End Set
    End Property
    Public Property ResourceEarnedValue() As Single
        Get
            Return mResourceEarnedValue
        End Get
        Set(ByVal value As Single)
            mResourceEarnedValue = value
        End Set
    End Property
    Public Property ResourceActualCost() As Single
        Get
            Return mResourceActualCost
        End Get
        Set(ByVal value As Single)
            mResourceActualCost = value
        End Set
    End Property

    Public Property AssignmentsRecordName() As String
        Get
            Return mAssignmentsRecordName
        End Get
        Set(ByVal value As String)
            mAssignmentsRecordName = value
        End Set
    End Property
    Public Property AssignementRecordName() As String
        Get
            Return mAssignementRecordName
        End Get
        Set(ByVal value As String)
            mAssignementRecordName = value
        End Set
    End Property

    Public Property AssignmentIDName() As String
        Get
            Return mAssignmentIDName
        End Get
        Set(ByVal value As String)
            mAssignmentIDName = value
        End Set
    End Property
    Public Property AssignmentTaskIDName() As String
        Get
            Return mAssignmentTaskIDName
        End Get
        Set(ByVal value As String)
            mAssignmentTaskIDName = value
        End Set
    End Property
    ''' <summary>
    ''' A value below 1 after XmlAssignmentRec means the resource UID was not read for that record.
    ''' </summary>
    Public Property AssignmentTaskID() As Integer
        Get
            Return mAssignmentTaskID
        End Get
        Set(ByVal value As Integer)
            mAssignmentTaskID = value
        End Set
    End Property
    Public Property AssignmentResourceIDName() As String
        Get
            Return mAssignmentResourceIDName
        End Get
        Set(ByVal value As String)
            mAssignmentResourceIDName = value
        End Set
    End Property
    Public Property AssignmentResourceID() As Integer
        Get
            Return mAssignmentResourceID
        End Get
        Set(ByVal value As Integer)
            mAssignmentResourceID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the stored setting until XmlProjectRec reads a project record, and after that the file
    ''' value or conMinutesPerDay. This setter changes no shared value and SaveSettings does not
    ''' write it.
    ''' </summary>
    Public Property ProjectMinutesPerDay() As Integer
        Get
            Return mProjectMinutesPerDay
        End Get
        Set(ByVal value As Integer)
            mProjectMinutesPerDay = value
        End Set
    End Property
    ''' <summary>
    ''' Used as the element name in XmlProjectRec. A blank name leaves ProjectMinutesPerDay at its
    ''' stored or assigned value.
    ''' </summary>
    Public Property ProjectMinutesPerDayName() As String
        Get
            Return mProjectMinutesPerDayName
        End Get
        Set(ByVal value As String)
            mProjectMinutesPerDayName = value
        End Set
    End Property

    Public Property ProjectWorkMinutesPerDay() As Integer
        Get
            Return mProjectWorkMinutesPerDay
        End Get
        Set(ByVal value As Integer)
            mProjectWorkMinutesPerDay = value
            ' Also updates the shared conWorkMinutesPerDay. Setting this property therefore
            ' changes that value for every other user of it.
            conWorkMinutesPerDay = value
        End Set
    End Property
    ''' <summary>
    ''' No parser reads this name and SaveSettings does not write it, so it keeps its MinutesPerDay
    ''' initializer unless set on this instance.
    ''' </summary>
    Public Property ProjectWorkMinutesPerDayName() As String
        Get
            Return mProjectWorkMinutesPerDayName
        End Get
        Set(ByVal value As String)
            mProjectWorkMinutesPerDayName = value
        End Set
    End Property
    Public Property ProjectWorkMinutesPerWeek() As Integer
        Get
            Return mProjectWorkMinutesPerWeek
        End Get
        Set(ByVal value As Integer)
            mProjectWorkMinutesPerWeek = value
            ' Also updates the shared conWorkMinutesPerWeek7d in the same way.
            conWorkMinutesPerWeek7d = value
        End Set
    End Property
    ''' <summary>
    ''' Like the per-day work name, this keeps its initializer. No parser reads it and SaveSettings
    ''' does not write it.
    ''' </summary>
    Public Property ProjectWorkMinutesPerWeekName() As String
        Get
            Return mProjectWorkMinutesPerWeekName
        End Get
        Set(ByVal value As String)
            mProjectWorkMinutesPerWeekName = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores only the field. Unlike the two work-minute setters above, it updates no
    ''' shared value.
    ''' </summary>
    Public Property ProjectWorkDaysPerMonth() As Integer
        Get
            Return mProjectWorkDaysPerMonth
        End Get
        Set(ByVal value As Integer)
            mProjectWorkDaysPerMonth = value
        End Set
    End Property
    ''' <summary>
    ''' As with the other work-calendar names, this keeps its initializer default. No parser reads
    ''' it and it is not persisted.
    ''' </summary>
    Public Property ProjectWorkDaysPerMonthName() As String
        Get
            Return mProjectWorkDaysPerMonthName
        End Get
        Set(ByVal value As String)
            mProjectWorkDaysPerMonthName = value
        End Set
    End Property

End Class
