' Maps element names from P6 version 7 XML exports onto the values of one project, one WBS node
' and one activity at a time, and keeps those names, together with the grouping and file choices,
' in My.Settings. The constructor fills every persisted name through LoadSettings, and
' SaveSettings writes them back. A caller hands one XElement to the write-only P6XmlProjectRec,
' P6XmlWbsRec or P6XmlActivityRec property. That property overwrites the shared current-record
' fields, and the caller reads the parsed values through the other properties before passing the
' next record. Activity dates come from P6XmlStartDate and P6XmlFinishDate, which prefer actual
' over planned dates. DalreliaActivityID and DalreliaLinkType turn the current activity ID and a
' numeric relation code into the values returned to callers.
Option Explicit On

Imports System.Xml
Imports System.Xml.Linq
Imports System.Linq

''' <summary>
''' Option Strict is not switched on here, so assigning XML text to Long, Integer, Single, Guid and
''' Date fields below uses Visual Basic's run-time conversions. These follow the current culture and
''' throw InvalidCastException on text they cannot read, which each parser's Catch turns into a
''' message box.
''' </summary>
Public Class cP6v7ImportMap
#Region "   P6v7ImportMap private variable declarations"
    '   Version 6.0     Added to handle column remapping and data import

    '   Name spaces
    Private P6v7ns As XNamespace = "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"

    '   Group Levels
    Private mUseCustomBandGroups As Boolean
    ''' <summary>
    ''' Persisted as P6UseWbsForActivityBands; none of the parsing in this class reads it.
    ''' </summary>
    Private mUseWbsForActivityBands As Boolean

    '   Activity ID
    Private mActivityIDName As String

    '   Activity Description
    Private mActivityDescriptionName As String
    ''' <summary>
    ''' Description of the current activity. P6XmlActivityRec resets it to "" before it reads each
    ''' record, so a record without the element never keeps the previous description.
    ''' </summary>
    Private mP6ActivityDescription As String

    '   Activity Calendar
    Private mP6ActivityCalendarId As Integer
    ''' <summary>
    ''' Element name for the activity's calendar ID. When it is "" the calendar ID stays at 0 after
    ''' every activity record.
    ''' </summary>
    Private mP6ActivityCalendarIdName As String

    '   Planned Duration
    Private mPlannedDurationName As String
    ''' <summary>
    ''' A Single keeps about seven significant digits, so a planned duration read as "1234567.89" is
    ''' held as roughly 1234568.
    ''' </summary>
    Private mPlannedDuration As Single

    '   Remaining Duration
    Private mRemainingDurationName As String
    ''' <summary>
    ''' Stays at 0 when the element is missing or empty, matching how the planned duration is
    ''' handled.
    ''' </summary>
    Private mRemainingDuration As Single

    '   Planned Start
    Private mPlannedStartName As String

    '   Actual Start
    Private mActualStartName As String

    '   Planned Finish
    Private mPlannedFinishName As String

    '   Actual Finish
    Private mActualFinishName As String

    '   Groups
    Private mGroupLevel1 As eP6GroupItem = eP6GroupItem.None
    ''' <summary>
    ''' Group levels 1 to 6 start at None only until the constructor's LoadSettings copies
    ''' P6GroupLevel1 to P6GroupLevel6 over them.
    ''' </summary>
    Private mGroupLevel2 As eP6GroupItem = eP6GroupItem.None
    Private mGroupLevel3 As eP6GroupItem = eP6GroupItem.None
    Private mGroupLevel4 As eP6GroupItem = eP6GroupItem.None
    Private mGroupLevel5 As eP6GroupItem = eP6GroupItem.None
    Private mGroupLevel6 As eP6GroupItem = eP6GroupItem.None

    ''' <summary>
    ''' Sub-field objects keyed by an integer, so enumerating the list follows ascending key order
    ''' rather than insertion order.
    ''' </summary>
    Private mActivitySubFields As New SortedList(Of Integer, cP6ActivityIDSubField)
    ''' <summary>
    ''' An IList view over the values of the SortedList created on the line above, in the same key
    ''' order.
    ''' </summary>
    Private mActivitySubFieldList As IList(Of cP6ActivityIDSubField) = mActivitySubFields.Values
    '   Activity ID
    Private mActivityIDFromField As eP6ActivityIDFromField
    ''' <summary>
    ''' Written by the DalreliaActivityID getter on every read and not read anywhere else in the
    ''' class.
    ''' </summary>
    Private mDalreliaActivityID As String
    ''' <summary>
    ''' LoadSettings replaces all four sub-field objects with new instances, so a reference taken
    ''' before a LoadSettings call keeps the old object and its old positions.
    ''' </summary>
    Private mActivitySubField1 As cP6ActivityIDSubField
    Private mActivitySubField2 As cP6ActivityIDSubField
    Private mActivitySubField3 As cP6ActivityIDSubField
    Private mActivitySubField4 As cP6ActivityIDSubField
    ''' <summary>
    ''' When True, P6XmlActivityRec pushes each new activity ID into all four sub-fields. When
    ''' False, the sub-fields keep whatever ID they were given last.
    ''' </summary>
    Private mUseActivityIDSubFields As Boolean = False
    ''' <summary>
    ''' These four integer levels are neither loaded nor saved. They start at 0 in every new
    ''' instance, while the Level held on each sub-field object is the value SaveSettings persists.
    ''' </summary>
    Private mGroupByActivityIDSubFields1Level As Integer
    Private mGroupByActivityIDSubFields2Level As Integer
    Private mGroupByActivityIDSubFields3Level As Integer
    Private mGroupByActivityIDSubFields4Level As Integer
    ''' <summary>
    ''' Persisted as P6GroupByActivityIDSubFields1 to 4, independent of the integer levels above.
    ''' </summary>
    Private mGroupByActivityIDSubFields1 As Boolean
    Private mGroupByActivityIDSubFields2 As Boolean
    Private mGroupByActivityIDSubFields3 As Boolean
    Private mGroupByActivityIDSubFields4 As Boolean


    '   Description - not a custom band so no group level specified (bypass the Group Levels Form)
    Private mGroupByDescription As Boolean = False
    ''' <summary>
    ''' Starts at 1, but the constructor's LoadSettings replaces it with the stored character count,
    ''' or with 0 when description grouping is off.
    ''' </summary>
    Private mGroupDescriptionCharacters As Integer = 1
    ''' <summary>
    ''' Not persisted, so every new instance starts at level 0.
    ''' </summary>
    Private mGroupDescriptionLevel As Integer

    '   Codes
    '   Code 1
    Private mGroupByCode1 As Boolean = False
    ''' <summary>
    ''' The six GroupByCodeN flags and GroupCodeNLevel values are absent from SaveSettings and
    ''' LoadSettings. Every new instance therefore starts with all six off at level 0.
    ''' </summary>
    Private mGroupCode1Level As Integer = 0

    '   Code 2
    Private mGroupByCode2 As Boolean = False
    Private mGroupCode2Level As Integer = 0

    '   Code 3
    Private mGroupByCode3 As Boolean = False
    Private mGroupCode3Level As Integer = 0

    '   Code 4
    Private mGroupByCode4 As Boolean = False
    Private mGroupCode4Level As Integer = 0

    '   Code 5
    Private mGroupByCode5 As Boolean = False
    Private mGroupCode5Level As Integer = 0

    '   Code 6
    Private mGroupByCode6 As Boolean = False
    Private mGroupCode6Level As Integer = 0

    ''' <summary>
    ''' Code slot 1 of 6. LoadSettings sets the name from P6Code1Name, but P6XmlActivityRec clears
    ''' all three fields of every slot before it reads each record and refills them from that
    ''' record's codes. What SaveSettings later stores depends on whether a record was parsed after
    ''' LoadSettings.
    ''' </summary>
    Private mCode1Name As String
    Private mCode1Value As String
    Private mCode1Description As String

    Private mCode2Name As String
    Private mCode2Value As String
    Private mCode2Description As String

    Private mCode3Name As String
    Private mCode3Value As String
    Private mCode3Description As String

    Private mCode4Name As String
    Private mCode4Value As String
    Private mCode4Description As String

    Private mCode5Name As String
    Private mCode5Value As String
    Private mCode5Description As String

    Private mCode6Name As String
    Private mCode6Value As String
    Private mCode6Description As String

    '   Project tag names and data
    Private mProjectID As Long
    ''' <summary>
    ''' GUID of the current project record, or Guid.Empty when its element is missing or has empty
    ''' text.
    ''' </summary>
    Private mProjectGUID As Guid
    Private mProjectWbsID As String
    Private mProjectName As String

    ''' <summary>
    ''' These four project element names are set only by these initializers and their properties.
    ''' LoadSettings and SaveSettings never touch them, so every new instance starts with exactly
    ''' these names.
    ''' </summary>
    Private mProjectIDName As String = "ObjectId"
    Private mProjectGUIDName As String = "GUID"
    Private mProjectWbsIDName As String = "Id"
    Private mProjectNameName As String = "Name"

    ''' <summary>
    ''' Keeps a reference to the last project element passed in. None of the shown members read it
    ''' back.
    ''' </summary>
    Private mP6XmlProjectRec As XElement
    Private mP6XmlWbsRec As XElement
    ''' <summary>
    ''' These WBS element names are replaced by the stored P6Wbs*Name values when the constructor
    ''' calls LoadSettings. Nothing in this class reads them before that call.
    ''' </summary>
    Private mWbsNameName As String = "Name"
    Private mWbsIdName As String = "ObjectId"
    Private mWbsObsIdName As String = "OBSObjectId"
    Private mWbsParentIdName As String = "ParentObjectId"
    Private mWbsSequenceNumberName As String = "SequenceNumber"
    Private mWbsGuidName As String = "GUID"
    Private mWbsStatusName As String = "Status"

    '   WBS Tab
    Private mWbsName As String
    ''' <summary>
    ''' Element name inside an activity record, not a WBS record, that holds the activity's WBS node
    ''' ID. P6XmlActivityRec reads it into mWbsActivityWbsId.
    ''' </summary>
    Private mWbsActivityWbsIdName As String
    ''' <summary>
    ''' Values of the current WBS record. Each P6XmlWbsRec assignment sets or zeroes them, except
    ''' where the matching element name is "".
    ''' </summary>
    Private mWbsId As Long
    Private mWbsObsId As Long
    Private mWbsParentId As Long
    Private mWbsSequenceNumber As Integer
    Private mWbsGuid As Guid
    ''' <summary>
    ''' Holds 0 unless the status text passes IsNumeric.
    ''' </summary>
    Private mWbsStatus As Integer
    Private mWbsActivityWbsId As Long

    '   Activities Tab
    Private mP6XmlRec As XElement
    ''' <summary>
    ''' Persisted as P6CalendarsInclude; nothing else in this class reads it.
    ''' </summary>
    Private mP6CalendarsInclude As Boolean

    '   Activities Tab
    Private mP6ActivityRecordName As String
    ''' <summary>
    ''' ID of the current activity. It feeds DalreliaActivityID directly and feeds the sub-fields
    ''' when sub-fields are on.
    ''' </summary>
    Private mP6ActivityID As String
    ''' <summary>
    ''' Stays at 0 when the UID element is missing. Its text converts to Long, so non-numeric text
    ''' throws and ends that record's parse.
    ''' </summary>
    Private mP6ActivityUID As Long
    Private mP6ActivityGUID As Guid
    ''' <summary>
    ''' Kept only when the element text is numeric; otherwise it keeps the 0 written at the start of
    ''' each record.
    ''' </summary>
    Private mP6DurationType As Integer
    Private mP6DurationTypeName As String
    ''' <summary>
    ''' Stored and persisted only. Durations are read as they are and are not converted by this
    ''' unit.
    ''' </summary>
    Private mP6ActivityDurationUnits As eActivityDurationUnits
    Private mP6ActivityGUIDName As String
    Private mP6ActivityUidName As String
    ''' <summary>
    ''' Each activity record resets Start to Date.MaxValue and Finish to Date.MinValue. These are
    ''' the same values the date readers return when nothing parses.
    ''' </summary>
    Private mStart As Date
    Private mFinish As Date
    ''' <summary>
    ''' True only when the date came from the actual-date element rather than the planned one.
    ''' </summary>
    Private mStartIsActualDate As Boolean
    Private mFinishIsActualDate As Boolean

    '   Activities Tab
    Private mP6SuccessorsXMLDataLocation As eP6XMLDataLocation
    Private mP6CodesXMLDataLocation As eP6XMLDataLocation
    Private mP6CalendarsXMLDataLocation As eP6XMLDataLocation

    ''' <summary>
    ''' The last file name and folder for each XML source. They are combined by the read-only path
    ''' properties further down.
    ''' </summary>
    Private mP6CalendarsLastXMLFileName As String
    Private mP6CalendarsLastXMLFileLocation As String
    Private mP6ActivitiesLastXMLFileName As String
    Private mP6ActivitiesLastXMLFileLocation As String
    Private mP6SuccessorsLastXMLFileName As String
    Private mP6SuccessorsLastXMLFileLocation As String
    Private mP6CodesLastXMLFileName As String

    ''' <summary>
    ''' Element names and working values for the code records nested in an activity. After a record
    ''' is parsed, the three working values hold the last code record read.
    ''' </summary>
    Private mP6ActivityCodeTypeIdName As String
    Private mP6ActivityCodeTypeId As Integer
    Private mP6ActivityCodeValueIdName As String
    Private mP6ActivityCodeValueId As Integer
    Private mP6ActivityCodeValueNameName As String
    Private mP6ActivityCodeValueName As String
    ''' <summary>
    ''' When this name is "", P6XmlActivityRec skips the code loop and all six code slots stay
    ''' cleared.
    ''' </summary>
    Private mP6ActivityCodeRecordName As String

    '   Codes Tab
    Private mP6CodeActivityCodeRecordName As String
    Private mP6CodeActivityTypeIDName As String
    Private mP6CodeActivityCodeIDName As String
    Private mP6CodeActivityCodeValueName As String
    Private mP6CodeActivityCodeDescriptionName As String

    Private mP6CodesLastXMLFileLocation As String

    '   Successors Tab 
    Private mP6SuccessorRecordName As String
    Private mP6SuccessorPredecessorsActivityIDName As String
    Private mP6SuccessorActivityIDName As String
    Private mP6SuccessorRelationTypeName As String
    Private mP6SuccessorRelationLagDaysName As String
    ''' <summary>
    ''' Persisted as P6RelationLagUnits and not used by any conversion in this class.
    ''' </summary>
    Private mP6SuccessorRelationLagUnits As eLinkLagDurationUnits

    ''' <summary>
    ''' Integer codes that identify each relation type in successor records. DalreliaLinkType
    ''' compares against them in a fixed order, so two types configured with the same code cannot be
    ''' told apart.
    ''' </summary>
    Private mP6RelationTypeFS As Integer
    Private mP6RelationTypeFF As Integer
    Private mP6RelationTypeSS As Integer
    Private mP6RelationTypeSF As Integer

    '   Include a successor with or without activities
    Private mP6SuccessorIncludeRelationships As Boolean
    ''' <summary>
    ''' Persisted as P6CodeIncludeActivityCodes. It does not gate the code loop in P6XmlActivityRec,
    ''' which depends only on the code record name.
    ''' </summary>
    Private mP6CodeIncludeActivityCodes As Boolean

    '   Calendar Tab    555
    '   GroupBox 1:
    Private mP6CalendarHolidayDateName As String
    Private mP6CalendarHolidayRecordName As String
    Private mP6CalendarHolidayName As String
    Private mP6CalendarHolidayWorkTimeName As String
    Private mP6CalendarIsDefaultFlagName As String
    '   GroupBox 2:
    Private mP6CalendarIdName As String
    Private mP6CalendarDescriptionName As String
    Private mP6CalendarRecordName As String
    Private mP6CalendarWorkHoursRecordName As String
    Private mP6CalendarWorkWeekRecordName As String

    ''' <summary>
    ''' Names for the work-hours entries under a calendar's work week, down to each time slot's
    ''' start and finish.
    ''' </summary>
    Private mP6CalendarWorkHoursDayOfWeekName As String
    Private mP6CalendarWorkTimeRecordName As String
    Private mP6CalendarWorkTimeFinishName As String
    Private mP6CalendarWorkTimeStartName As String
#End Region

    '----------------------------------------------------------------------------------------
    Public Sub New()
        ' Field initializers have already run at this point, so LoadSettings overwrites defaults
        ' such as the WBS name initializers and creates the four sub-field objects that later
        ' members dereference.
        LoadSettings()
    End Sub

#Region "Properties"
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

    Public Property ActivityIDName() As String
        Get
            Return mActivityIDName
        End Get
        Set(ByVal value As String)
            mActivityIDName = value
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

    Public Property P6ActivityDescription() As String
        Get
            Return mP6ActivityDescription
        End Get
        Set(ByVal value As String)
            mP6ActivityDescription = value
        End Set
    End Property

    Public Property P6ActivityCalendarId() As Integer
        Get
            Return mP6ActivityCalendarId
        End Get
        Set(ByVal value As Integer)
            mP6ActivityCalendarId = value
        End Set
    End Property

    Public Property P6ActivityCalendarIdName() As String
        Get
            Return mP6ActivityCalendarIdName
        End Get
        Set(ByVal value As String)
            mP6ActivityCalendarIdName = value
        End Set
    End Property

    Public Property PlannedDurationName() As String
        Get
            Return mPlannedDurationName
        End Get
        Set(ByVal value As String)
            mPlannedDurationName = value
        End Set
    End Property

    Public Property PlannedDuration() As Single
        Get
            Return mPlannedDuration
        End Get
        Set(ByVal value As Single)
            mPlannedDuration = value
        End Set
    End Property

    Public Property RemainingDurationName() As String
        Get
            Return mRemainingDurationName
        End Get
        Set(ByVal value As String)
            mRemainingDurationName = value
        End Set
    End Property

    Public Property RemainingDuration() As Single
        Get
            Return mRemainingDuration
        End Get
        Set(ByVal value As Single)
            mRemainingDuration = value
        End Set
    End Property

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

    Public Property GroupLevel1() As eP6GroupItem
        Get
            Return mGroupLevel1
        End Get
        Set(ByVal value As eP6GroupItem)
            mGroupLevel1 = value
        End Set
    End Property

    Public Property GroupLevel2() As eP6GroupItem
        Get
            Return mGroupLevel2
        End Get
        Set(ByVal value As eP6GroupItem)
            mGroupLevel2 = value
        End Set
    End Property

    Public Property GroupLevel3() As eP6GroupItem
        Get
            Return mGroupLevel3
        End Get
        Set(ByVal value As eP6GroupItem)
            mGroupLevel3 = value
        End Set
    End Property

    Public Property GroupLevel4() As eP6GroupItem
        Get
            Return mGroupLevel4
        End Get
        Set(ByVal value As eP6GroupItem)
            mGroupLevel4 = value
        End Set
    End Property

    Public Property GroupLevel5() As eP6GroupItem
        Get
            Return mGroupLevel5
        End Get
        Set(ByVal value As eP6GroupItem)
            mGroupLevel5 = value
        End Set
    End Property

    Public Property GroupLevel6() As eP6GroupItem
        Get
            Return mGroupLevel6
        End Get
        Set(ByVal value As eP6GroupItem)
            mGroupLevel6 = value
        End Set
    End Property

    Public Property ActivitySubFields() As SortedList(Of Integer, cP6ActivityIDSubField)
        Get
            Return mActivitySubFields
        End Get
        Set(ByVal value As SortedList(Of Integer, cP6ActivityIDSubField))
            mActivitySubFields = value
        End Set
    End Property

    ''' <summary>
    ''' Selects which value DalreliaActivityID returns: the whole activity ID or one of the four
    ''' sub-field values. Persisted as P6ActivityIDFromField.
    ''' </summary>
    Public Property ActivityIDFromField() As eP6ActivityIDFromField
        Get
            Return mActivityIDFromField
        End Get
        Set(ByVal Value As eP6ActivityIDFromField)
            mActivityIDFromField = Value
        End Set
    End Property

    ''' <summary>
    ''' Recomputed from ActivityIDFromField on every read, and stored in mDalreliaActivityID as a
    ''' side effect. The sub-field cases dereference the matching ActivitySubFieldN object, which
    ''' LoadSettings always creates. Setting that property to Nothing makes this getter throw
    ''' NullReferenceException for that choice. Any value outside the five listed cases gives an
    ''' empty string.
    ''' </summary>
    Public ReadOnly Property DalreliaActivityID() As String
        Get
            Select Case mActivityIDFromField
                Case eP6ActivityIDFromField.ActivityID
                    ' Holds the ID from the most recent P6XmlActivityRec, or Nothing before any
                    ' record has been parsed.
                    mDalreliaActivityID = mP6ActivityID

                Case eP6ActivityIDFromField.ActivitySubField1
                    ' The sub-field only receives a new ID when UseActivityIDSubFields is True.
                    ' With sub-fields off, this returns a value based on whatever ID the sub-field
                    ' was last given.
                    mDalreliaActivityID = mActivitySubField1.FieldValue

                Case eP6ActivityIDFromField.ActivitySubField2
                    mDalreliaActivityID = mActivitySubField2.FieldValue

                Case eP6ActivityIDFromField.ActivitySubField3
                    mDalreliaActivityID = mActivitySubField3.FieldValue

                Case eP6ActivityIDFromField.ActivitySubField4
                    mDalreliaActivityID = mActivitySubField4.FieldValue

                Case Else
                    ' Reached for ActivityIDFromField values outside the five handled cases,
                    ' including any value loaded from settings that does not match them.
                    mDalreliaActivityID = ""
            End Select
            Return mDalreliaActivityID

        End Get
    End Property

    ''' <summary>
    ''' Setting any of the four sub-field properties to Nothing makes SaveSettings throw
    ''' NullReferenceException. While sub-fields are on, it also makes P6XmlActivityRec fail through
    ''' its message box.
    ''' </summary>
    Public Property ActivitySubField1() As cP6ActivityIDSubField
        Get
            Return mActivitySubField1
        End Get
        Set(ByVal value As cP6ActivityIDSubField)
            mActivitySubField1 = value
        End Set
    End Property

    Public Property ActivitySubField2() As cP6ActivityIDSubField
        Get
            Return mActivitySubField2
        End Get
        Set(ByVal value As cP6ActivityIDSubField)
            mActivitySubField2 = value
        End Set
    End Property

    Public Property ActivitySubField3() As cP6ActivityIDSubField
        Get
            Return mActivitySubField3
        End Get
        Set(ByVal value As cP6ActivityIDSubField)
            mActivitySubField3 = value
        End Set
    End Property

    Public Property ActivitySubField4() As cP6ActivityIDSubField
        Get
            Return mActivitySubField4
        End Get
        Set(ByVal value As cP6ActivityIDSubField)
            mActivitySubField4 = value
        End Set
    End Property

    ''' <summary>
    ''' Persisted as P6ActivityIDUseSubFields. It controls whether activity parsing feeds the
    ''' sub-fields.
    ''' </summary>
    Public Property UseActivityIDSubFields() As Boolean
        Get
            Return mUseActivityIDSubFields
        End Get
        Set(ByVal value As Boolean)
            mUseActivityIDSubFields = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields1Level() As Integer
        Get
            Return mGroupByActivityIDSubFields1Level
        End Get
        Set(ByVal value As Integer)
            mGroupByActivityIDSubFields1Level = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields2Level() As Integer
        Get
            Return mGroupByActivityIDSubFields2Level
        End Get
        Set(ByVal value As Integer)
            mGroupByActivityIDSubFields2Level = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields3Level() As Integer
        Get
            Return mGroupByActivityIDSubFields3Level
        End Get
        Set(ByVal value As Integer)
            mGroupByActivityIDSubFields3Level = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields4Level() As Integer
        Get
            Return mGroupByActivityIDSubFields4Level
        End Get
        Set(ByVal value As Integer)
            mGroupByActivityIDSubFields4Level = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields1() As Boolean
        Get
            Return mGroupByActivityIDSubFields1
        End Get
        Set(ByVal value As Boolean)
            mGroupByActivityIDSubFields1 = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields2() As Boolean
        Get
            Return mGroupByActivityIDSubFields2
        End Get
        Set(ByVal value As Boolean)
            mGroupByActivityIDSubFields2 = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields3() As Boolean
        Get
            Return mGroupByActivityIDSubFields3
        End Get
        Set(ByVal value As Boolean)
            mGroupByActivityIDSubFields3 = value
        End Set
    End Property

    Public Property GroupByActivityIDSubFields4() As Boolean
        Get
            Return mGroupByActivityIDSubFields4
        End Get
        Set(ByVal value As Boolean)
            mGroupByActivityIDSubFields4 = value
        End Set
    End Property

    ''' <summary>
    ''' Saved only in combination with GroupDescriptionCharacters. SaveSettings encodes "off" as a
    ''' character count of 0 rather than as a separate flag.
    ''' </summary>
    Public Property GroupByDescription() As Boolean
        Get
            Return mGroupByDescription
        End Get
        Set(ByVal value As Boolean)
            mGroupByDescription = value
        End Set
    End Property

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

    '   Project ID
    Public Property ProjectID() As Long
        Get
            ' Set by P6XmlProjectRec from the project ID element, or 0 when the element is
            ' missing.
            Return mProjectID
        End Get
        Set(ByVal value As Long)
            mProjectID = value
        End Set
    End Property

    '   Project GUID
    Public Property ProjectGUID() As Guid
        Get
            Return mProjectGUID
        End Get
        Set(ByVal value As Guid)
            mProjectGUID = value
        End Set
    End Property

    '   Project WBS ID and name
    Public Property ProjectWbsID() As String
        Get
            Return mProjectWbsID
        End Get
        Set(ByVal value As String)
            mProjectWbsID = value
        End Set
    End Property

    '   Project WBS ID and name
    Public Property ProjectName() As String
        Get
            Return mProjectName
        End Get
        Set(ByVal value As String)
            mProjectName = value
        End Set
    End Property

    '   Project record tag names for project ID and Project Name
    Public Property ProjectIDName() As String
        Get
            Return mProjectIDName
        End Get
        Set(ByVal value As String)
            mProjectIDName = value
        End Set
    End Property

    '   Project record tag names for project GUID
    Public Property ProjectGUIDName() As String
        Get
            Return mProjectGUIDName
        End Get
        Set(ByVal value As String)
            mProjectGUIDName = value
        End Set
    End Property

    '   Project record tag name for project wbs ID
    Public Property ProjectWbsIDName() As String
        Get
            Return mProjectWbsIDName
        End Get
        Set(ByVal value As String)
            mProjectWbsIDName = value
        End Set
    End Property

    '   Project record tag name for project name
    Public Property ProjectNameName() As String
        Get
            Return mProjectNameName
        End Get
        Set(ByVal value As String)
            mProjectNameName = value
        End Set
    End Property

    '   WBS Tab properties
    Public Property WbsNameName() As String
        Get
            Return mWbsNameName
        End Get
        Set(ByVal value As String)
            mWbsNameName = value
        End Set
    End Property

    Public Property WbsIdName() As String
        Get
            Return mWbsIdName
        End Get
        Set(ByVal value As String)
            mWbsIdName = value
        End Set
    End Property

    Public Property WbsObsIdName() As String
        Get
            Return mWbsObsIdName
        End Get
        Set(ByVal value As String)
            mWbsObsIdName = value
        End Set
    End Property

    Public Property WbsParentIdName() As String
        Get
            Return mWbsParentIdName
        End Get
        Set(ByVal value As String)
            mWbsParentIdName = value
        End Set
    End Property

    Public Property WbsSequenceNumberName() As String
        Get
            Return mWbsSequenceNumberName
        End Get
        Set(ByVal value As String)
            mWbsSequenceNumberName = value
        End Set
    End Property

    Public Property WbsGuidName() As String
        Get
            Return mWbsGuidName
        End Get
        Set(ByVal value As String)
            mWbsGuidName = value
        End Set
    End Property

    Public Property WbsStatusName() As String
        Get
            Return mWbsStatusName
        End Get
        Set(ByVal value As String)
            mWbsStatusName = value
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

    Public Property WbsActivityWbsIdName() As String
        Get
            Return mWbsActivityWbsIdName
        End Get
        Set(ByVal value As String)
            mWbsActivityWbsIdName = value
        End Set
    End Property


    ''' <summary>
    ''' Set from the WBS record's own ID element. WbsActivityWbsId is the separate value read from
    ''' an activity that points at a WBS node.
    ''' </summary>
    Public Property WbsId() As Long
        Get
            Return mWbsId
        End Get
        Set(ByVal value As Long)
            mWbsId = value
        End Set
    End Property

    Public Property WbsObsId() As Long
        Get
            Return mWbsObsId
        End Get
        Set(ByVal value As Long)
            mWbsObsId = value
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

    Public Property WbsSequenceNumber() As Integer
        Get
            Return mWbsSequenceNumber
        End Get
        Set(ByVal value As Integer)
            mWbsSequenceNumber = value
        End Set
    End Property

    Public Property WbsGuid() As Guid
        Get
            Return mWbsGuid
        End Get
        Set(ByVal value As Guid)
            mWbsGuid = value
        End Set
    End Property

    Public Property WbsStatus() As Integer
        Get
            Return mWbsStatus
        End Get
        Set(ByVal value As Integer)
            mWbsStatus = value
        End Set
    End Property

    Public Property WbsActivityWbsId() As Long
        Get
            Return mWbsActivityWbsId
        End Get
        Set(ByVal value As Long)
            mWbsActivityWbsId = value
        End Set
    End Property

    '----------------------------------------------------------------------------------------
    Private Sub SaveActivityCode(ByVal pCodeNumber As Integer, ByVal pTypeID As Integer, _
                                  ByVal pValueID As Integer, ByVal pValueName As String)
        ' Slot numbers outside 1 to 6 match no case and are ignored, so a seventh or later code
        ' record on an activity is read but not kept. The integer arguments are stored as decimal
        ' text; for example, 12 becomes "12".
        Select Case pCodeNumber
            Case 1
                mCode1Value = pTypeID
                mCode1Name = pValueID
                mCode1Description = pValueName
            Case 2
                mCode2Value = pTypeID
                mCode2Name = pValueID
                mCode2Description = pValueName
            Case 3
                mCode3Value = pTypeID
                mCode3Name = pValueID
                mCode3Description = pValueName
            Case 4
                mCode4Value = pTypeID
                mCode4Name = pValueID
                mCode4Description = pValueName
            Case 5
                mCode5Value = pTypeID
                mCode5Name = pValueID
                mCode5Description = pValueName
            Case 6
                mCode6Value = pTypeID
                mCode6Name = pValueID
                mCode6Description = pValueName
        End Select

    End Sub
#End Region

#Region "Save Settings Sub"
    '----------------------------------------------------------------------------------------
    Public Sub SaveSettings()
        ' This assigns the in-memory My.Settings values only; this method does not call Save
        ' itself.
        With My.Settings

            ' Every name read by LoadSettings is written back here, apart from the four project
            ' element names, which neither method handles.
            .P6UseCustomBandGroups = mUseCustomBandGroups

            '   WBS Tab Settings
            .P6UseWbsForActivityBands = mUseWbsForActivityBands
            .P6WbsIdName = mWbsIdName
            .P6WbsNameName = mWbsNameName
            .P6WbsGuidName = mWbsGuidName
            .P6WbsObsIdName = mWbsObsIdName
            .P6WbsParentIdName = mWbsParentIdName
            .P6WbsSequenceNumberName = mWbsSequenceNumberName
            .P6WbsStatusName = mWbsStatusName
            .P6WbsActivityWbsIdName = mWbsActivityWbsIdName

            .P6ActivityRecordName = mP6ActivityRecordName
            .P6ActivitiesLastXmlFileName = mP6ActivitiesLastXMLFileName
            .P6ActivitiesLastXMLFileLocation = mP6ActivitiesLastXMLFileLocation
            .P6ActivityIDName = mActivityIDName
            .P6ActivityUidName = mP6ActivityUidName
            '   Activities Tab Settings

            .P6ActivityDescriptionName = mActivityDescriptionName
            .P6ActivityGuidName = mP6ActivityGUIDName
            .P6ActivityDurationTypeName = mP6DurationTypeName

            .P6PlannedDurationName = mPlannedDurationName
            .P6RemainingDurationName = mRemainingDurationName
            .P6ActivityDurationUnits = mP6ActivityDurationUnits

            .P6PlannedStartName = mPlannedStartName
            .P6ActualStartName = mActualStartName
            .P6PlannedFinishName = mPlannedFinishName
            .P6ActualFinishName = mActualFinishName
            .P6ActivityCalendarIDName = mP6ActivityCalendarIdName

            .P6ActivityCodeRecordName = mP6ActivityCodeRecordName
            .P6ActivityCodeTypeIDName = mP6ActivityCodeTypeIdName
            .P6ActivityCodeValueIdName = mP6ActivityCodeValueIdName
            .P6ActivityCodeValueName = mP6ActivityCodeValueNameName

            .P6Code1Name = mCode1Name
            .P6Code2Name = mCode2Name
            .P6Code3Name = mCode3Name
            .P6Code4Name = mCode4Name
            .P6Code5Name = mCode5Name
            .P6Code6Name = mCode6Name

            .P6GroupLevel1 = mGroupLevel1
            .P6GroupLevel2 = mGroupLevel2
            .P6GroupLevel3 = mGroupLevel3
            .P6GroupLevel4 = mGroupLevel4
            .P6GroupLevel5 = mGroupLevel5
            .P6GroupLevel6 = mGroupLevel6

            ' Folds the flag and the count into one stored number. For example, True with 3
            ' characters saves 3, and False saves 0. True with 0 characters also saves 0, and that
            ' value loads back as off.
            If mGroupByDescription Then
                .P6UseDescriptionFieldNCharactersForGrouping = mGroupDescriptionCharacters
            Else
                .P6UseDescriptionFieldNCharactersForGrouping = 0
            End If

            .P6ActivityIDFromField = mActivityIDFromField
            .P6ActivityIDUseSubFields = mUseActivityIDSubFields
            .P6GroupByActivityIDSubFields1 = mGroupByActivityIDSubFields1
            .P6GroupByActivityIDSubFields2 = mGroupByActivityIDSubFields2
            .P6GroupByActivityIDSubFields3 = mGroupByActivityIDSubFields3
            .P6GroupByActivityIDSubFields4 = mGroupByActivityIDSubFields4
            ' Dereferences all four sub-field objects, so none of them may be Nothing when
            ' SaveSettings is called.
            .P6ActivityIDSubField1StartPos = mActivitySubField1.StartPos
            .P6ActivityIDSubField1EndPos = mActivitySubField1.EndPos
            .P6ActivityIDSubField1GroupLevel = mActivitySubField1.Level
            .P6ActivityIDSubField2StartPos = mActivitySubField2.StartPos
            .P6ActivityIDSubField2EndPos = mActivitySubField2.EndPos
            .P6ActivityIDSubField2GroupLevel = mActivitySubField2.Level
            .P6ActivityIDSubField3StartPos = mActivitySubField3.StartPos
            .P6ActivityIDSubField3EndPos = mActivitySubField3.EndPos
            .P6ActivityIDSubField3GroupLevel = mActivitySubField3.Level
            .P6ActivityIDSubField4StartPos = mActivitySubField4.StartPos
            .P6ActivityIDSubField4EndPos = mActivitySubField4.EndPos
            .P6ActivityIDSubField4GroupLevel = mActivitySubField4.Level

            '   Successors Tab Settings
            .P6SuccessorsXMLDataLocation = mP6SuccessorsXMLDataLocation

            .P6SuccessorIncludeRelationships = mP6SuccessorIncludeRelationships
            .P6SuccessorsLastXmlFileName = mP6SuccessorsLastXMLFileName
            .P6SuccessorsLastXMLFileLocation = mP6SuccessorsLastXMLFileLocation

            .P6SuccessorActivityIDName = mP6SuccessorActivityIDName
            .P6SuccessorPredecessorActivityIDName = mP6SuccessorPredecessorsActivityIDName
            .P6RelationLagUnits = mP6SuccessorRelationLagUnits

            .P6SuccessorRecordName = mP6SuccessorRecordName
            .P6SuccessorRelationLagDaysName = mP6SuccessorRelationLagDaysName
            .P6SuccessorRelationTypeName = mP6SuccessorRelationTypeName

            ' Stored as they are. DalreliaLinkType compares incoming relation codes against these
            ' four values.
            .P6RelationTypeFS = mP6RelationTypeFS
            .P6RelationTypeFF = mP6RelationTypeFF
            .P6RelationTypeSS = mP6RelationTypeSS
            .P6RelationTypeSF = mP6RelationTypeSF

            '   Codes Tab Settings
            .P6CodesXMLDataLocation = mP6CodesXMLDataLocation

            .P6CodeIncludeActivityCodes = mP6CodeIncludeActivityCodes
            .P6CodesLastXmlFileName = mP6CodesLastXMLFileName
            .P6CodesLastXmlFileLocation = mP6CodesLastXMLFileLocation

            '   Codes tab (Read from Codes XML file)
            .P6CodeActivityCodeTypeIDName = mP6CodeActivityTypeIDName
            .P6CodeActivityCodeDescriptionName = mP6CodeActivityCodeDescriptionName
            .P6CodeActivityCodeIDName = mP6CodeActivityCodeIDName
            .P6CodeActivityCodeValueName = mP6CodeActivityCodeValueName
            .P6CodeRecordName = mP6CodeActivityCodeRecordName

            '   Calendar Tab Settings
            .P6CalendarsXMLDataLocation = mP6CalendarsXMLDataLocation

            '   Calendar Holiday Data
            .P6CalendarHolidayDateName = mP6CalendarHolidayDateName
            .P6CalendarHolidayRecordName = mP6CalendarHolidayRecordName
            .P6CalendarHolidayDescriptionName = mP6CalendarHolidayName
            .P6CalendarHolidayWorkTimeRecordName = mP6CalendarHolidayWorkTimeName
            .P6CalendarIsDefaultFlagName = mP6CalendarIsDefaultFlagName

            '   Calendar Data
            .P6CalendarIdName = mP6CalendarIdName
            .P6CalendarDescriptionName = mP6CalendarDescriptionName
            .P6CalendarRecordName = mP6CalendarRecordName
            .P6CalendarWorkHoursRecordName = mP6CalendarWorkHoursRecordName
            .P6CalendarWorkWeekRecordName = mP6CalendarWorkWeekRecordName

            '   Calendar WorkHours Data
            .P6CalendarWorkHoursDayOfWeekName = mP6CalendarWorkHoursDayOfWeekName
            .P6CalendarWorkHoursWorkTimeRecordName = mP6CalendarWorkTimeRecordName

            '   Calendar WorkHours Week Store WorkTimeStart / WorkTimeFinish data
            .P6CalendarWorkTimeFinishName = mP6CalendarWorkTimeFinishName
            .P6CalendarWorkTimeStartName = mP6CalendarWorkTimeStartName

            ' Saved last, together with the calendar include flag, after every calendar element
            ' name.
            .P6CalendarsLastXmlFileLocation = mP6CalendarsLastXMLFileLocation
            .P6CalendarsLastXmlFileName = mP6CalendarsLastXMLFileName
            .P6CalendarsInclude = mP6CalendarsInclude


        End With

    End Sub
#End Region

#Region "Load Settings Sub"
    '----------------------------------------------------------------------------------------
    Public Sub LoadSettings()

        ' Every assignment reads a typed My.Settings property. A setting that was renamed or
        ' removed fails at compile time rather than at run time.
        With My.Settings

            mUseCustomBandGroups = .P6UseCustomBandGroups

            '   WBS Tab
            mUseWbsForActivityBands = .P6UseWbsForActivityBands

            mWbsIdName = .P6WbsIdName
            mWbsNameName = .P6WbsNameName
            mWbsGuidName = .P6WbsGuidName
            mWbsParentIdName = .P6WbsParentIdName
            mWbsObsIdName = .P6WbsObsIdName
            mWbsSequenceNumberName = .P6WbsSequenceNumberName
            mWbsStatusName = .P6WbsStatusName
            mWbsActivityWbsIdName = .P6WbsActivityWbsIdName


            mP6ActivityRecordName = .P6ActivityRecordName
            mP6ActivitiesLastXMLFileName = .P6ActivitiesLastXmlFileName
            mP6ActivitiesLastXMLFileLocation = .P6ActivitiesLastXMLFileLocation
            mActivityIDName = .P6ActivityIDName
            mP6ActivityUidName = .P6ActivityUidName

            mActivityDescriptionName = .P6ActivityDescriptionName
            mP6ActivityGUIDName = .P6ActivityGuidName
            mP6DurationTypeName = .P6ActivityDurationTypeName

            mPlannedDurationName = .P6PlannedDurationName
            mRemainingDurationName = .P6RemainingDurationName
            mP6ActivityDurationUnits = .P6ActivityDurationUnits

            mPlannedStartName = .P6PlannedStartName
            mActualStartName = .P6ActualStartName
            mPlannedFinishName = .P6PlannedFinishName
            mActualFinishName = .P6ActualFinishName

            mP6ActivityCalendarIdName = .P6ActivityCalendarIDName


            mP6ActivityCodeRecordName = .P6ActivityCodeRecordName
            mP6ActivityCodeTypeIdName = .P6ActivityCodeTypeIDName
            mP6ActivityCodeValueIdName = .P6ActivityCodeValueIdName
            mP6ActivityCodeValueNameName = .P6ActivityCodeValueName

            mCode1Name = .P6Code1Name
            mCode2Name = .P6Code2Name
            mCode3Name = .P6Code3Name
            mCode4Name = .P6Code4Name
            mCode5Name = .P6Code5Name
            mCode6Name = .P6Code6Name

            mGroupLevel1 = .P6GroupLevel1
            mGroupLevel2 = .P6GroupLevel2
            mGroupLevel3 = .P6GroupLevel3
            mGroupLevel4 = .P6GroupLevel4
            mGroupLevel5 = .P6GroupLevel5
            mGroupLevel6 = .P6GroupLevel6

            ' Reverses the encoding used by SaveSettings. A stored 3 gives description grouping on
            ' with 3 characters, and a stored 0 or a negative number gives off with 0 characters.
            If .P6UseDescriptionFieldNCharactersForGrouping > 0 Then
                mGroupByDescription = True
                mGroupDescriptionCharacters = .P6UseDescriptionFieldNCharactersForGrouping
            Else
                mGroupByDescription = False
                mGroupDescriptionCharacters = 0
            End If

            mUseActivityIDSubFields = .P6ActivityIDUseSubFields
            mGroupByActivityIDSubFields1 = .P6GroupByActivityIDSubFields1
            mGroupByActivityIDSubFields2 = .P6GroupByActivityIDSubFields2
            mGroupByActivityIDSubFields3 = .P6GroupByActivityIDSubFields3
            mGroupByActivityIDSubFields4 = .P6GroupByActivityIDSubFields4

            mActivityIDFromField = .P6ActivityIDFromField
            ' Replaces all four sub-field objects before setting their positions, so a fresh
            ' instance never dereferences Nothing in DalreliaActivityID or SaveSettings.
            mActivitySubField1 = New cP6ActivityIDSubField
            mActivitySubField2 = New cP6ActivityIDSubField
            mActivitySubField3 = New cP6ActivityIDSubField
            mActivitySubField4 = New cP6ActivityIDSubField
            mActivitySubField1.StartPos = .P6ActivityIDSubField1StartPos
            mActivitySubField1.EndPos = .P6ActivityIDSubField1EndPos
            mActivitySubField1.Level = .P6ActivityIDSubField1GroupLevel
            mActivitySubField2.StartPos = .P6ActivityIDSubField2StartPos
            mActivitySubField2.EndPos = .P6ActivityIDSubField2EndPos
            mActivitySubField2.Level = .P6ActivityIDSubField2GroupLevel
            mActivitySubField3.StartPos = .P6ActivityIDSubField3StartPos
            mActivitySubField3.EndPos = .P6ActivityIDSubField3EndPos
            mActivitySubField3.Level = .P6ActivityIDSubField3GroupLevel
            mActivitySubField4.StartPos = .P6ActivityIDSubField4StartPos
            mActivitySubField4.EndPos = .P6ActivityIDSubField4EndPos
            mActivitySubField4.Level = .P6ActivityIDSubField4GroupLevel

            '   Successors Tab
            mP6SuccessorsXMLDataLocation = .P6SuccessorsXMLDataLocation

            mP6SuccessorIncludeRelationships = .P6SuccessorIncludeRelationships
            mP6SuccessorsLastXMLFileName = .P6SuccessorsLastXmlFileName
            mP6SuccessorsLastXMLFileLocation = .P6SuccessorsLastXMLFileLocation

            mP6SuccessorActivityIDName = .P6SuccessorActivityIDName
            mP6SuccessorPredecessorsActivityIDName = .P6SuccessorPredecessorActivityIDName

            mP6SuccessorRecordName = .P6SuccessorRecordName
            mP6SuccessorRelationLagDaysName = .P6SuccessorRelationLagDaysName
            mP6SuccessorRelationTypeName = .P6SuccessorRelationTypeName
            mP6SuccessorRelationLagUnits = .P6RelationLagUnits

            ' The four codes are loaded independently with no check for duplicates. Overlaps are
            ' settled by the order of the cases in DalreliaLinkType.
            mP6RelationTypeFS = .P6RelationTypeFS
            mP6RelationTypeFF = .P6RelationTypeFF
            mP6RelationTypeSS = .P6RelationTypeSS
            mP6RelationTypeSF = .P6RelationTypeSF

            '   Codes Tab 
            mP6CodesXMLDataLocation = .P6CodesXMLDataLocation
            mP6CodeIncludeActivityCodes = .P6CodeIncludeActivityCodes
            mP6CodesLastXMLFileName = .P6CodesLastXmlFileName
            mP6CodesLastXMLFileLocation = .P6CodesLastXmlFileLocation


            '   Codes Tab
            mP6CodeActivityCodeDescriptionName = .P6CodeActivityCodeDescriptionName
            mP6CodeActivityCodeIDName = .P6CodeActivityCodeIDName
            mP6CodeActivityCodeValueName = .P6CodeActivityCodeValueName
            mP6CodeActivityTypeIDName = .P6CodeActivityCodeTypeIDName
            mP6CodeActivityCodeRecordName = .P6CodeRecordName

            '   Calendar Tab 
            mP6CalendarsXMLDataLocation = .P6CalendarsXMLDataLocation

            '   Calendar data
            mP6CalendarRecordName = .P6CalendarRecordName
            mP6CalendarIsDefaultFlagName = .P6CalendarIsDefaultFlagName
            mP6CalendarIdName = .P6CalendarIdName
            mP6CalendarDescriptionName = .P6CalendarDescriptionName
            mP6CalendarWorkWeekRecordName = .P6CalendarWorkWeekRecordName
            mP6CalendarWorkHoursRecordName = .P6CalendarWorkHoursRecordName
            mP6CalendarWorkHoursDayOfWeekName = .P6CalendarWorkHoursDayOfWeekName
            mP6CalendarWorkTimeRecordName = .P6CalendarWorkHoursWorkTimeRecordName
            mP6CalendarWorkTimeStartName = .P6CalendarWorkTimeStartName
            mP6CalendarWorkTimeFinishName = .P6CalendarWorkTimeFinishName

            mP6CalendarHolidayRecordName = .P6CalendarHolidayRecordName
            mP6CalendarHolidayDateName = .P6CalendarHolidayDateName
            mP6CalendarHolidayName = .P6CalendarHolidayDescriptionName
            mP6CalendarHolidayWorkTimeName = .P6CalendarHolidayWorkTimeRecordName

            mP6CalendarsLastXMLFileLocation = .P6CalendarsLastXmlFileLocation
            mP6CalendarsLastXMLFileName = .P6CalendarsLastXmlFileName
            mP6CalendarsInclude = .P6CalendarsInclude

        End With

    End Sub
#End Region

#Region "Activities Data"
    ''' <summary>
    ''' Parses the Project record into ProjectID, ProjectGUID, ProjectWbsID and ProjectName, using
    ''' the four project field names. A missing element gives 0, an empty GUID or "". A value that
    ''' does not convert shows the import message, and the fields after it keep their old values.
    ''' </summary>
    Public WriteOnly Property P6XmlProjectRec() As XElement
        Set(ByVal Value As XElement)
            ' Each of the four reads below is skipped entirely when its element name is "", and
            ' the field then keeps the value from the previous project record.
            Dim xs As XElement
            Try
                mP6XmlProjectRec = Value
                If mProjectIDName <> "" Then
                    ' Lookups always use the P6v7ns namespace, so an element written without that
                    ' namespace is not found and is treated as missing.
                    xs = mP6XmlProjectRec.Element(P6v7ns + mProjectIDName)
                    If Not xs Is Nothing Then
                        ' An element with empty or non-numeric text fails the Long conversion,
                        ' unlike the GUID read below, which treats "" as missing.
                        mProjectID = xs.Value
                    Else
                        mProjectID = 0
                    End If
                End If
                If mProjectGUIDName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v7ns + mProjectGUIDName)
                    ' P6 writes the GUID in braces, which the Guid constructor accepts.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then
                        ' Text the Guid constructor cannot parse throws FormatException. That
                        ' skips the WBS ID and name reads and goes to the message box.
                        mProjectGUID = New Guid(xs.Value)
                    Else
                        mProjectGUID = Guid.Empty
                    End If
                End If
                If mProjectWbsIDName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v7ns + mProjectWbsIDName)
                    If Not xs Is Nothing Then
                        mProjectWbsID = xs.Value
                    Else
                        mProjectWbsID = ""
                    End If
                End If
                If mProjectNameName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v7ns + mProjectNameName)
                    If Not xs Is Nothing Then
                        mProjectName = xs.Value
                    Else
                        mProjectName = ""
                    End If
                End If
            Catch ex As Exception
                ' Shows a modal box that blocks until it is dismissed; the setter then returns
                ' normally and the caller is not told that the record failed.
                MsgBox("P6 Project Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Parses one WBS record into the Wbs* values, using the Wbs*Name field names. A missing
    ''' element gives 0, an empty GUID or "". Status is kept only when it is numeric; P6 writes it
    ''' as text such as "Active", which gives 0.
    ''' </summary>
    Public WriteOnly Property P6XmlWbsRec() As XElement
        Set(ByVal Value As XElement)
            Dim xs As XElement
            Try
                ' As with the project record, a WBS field whose element name is "" is not touched,
                ' so it keeps the value from the previous WBS record.
                mP6XmlWbsRec = Value
                If mWbsIdName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsIdName)
                    If Not xs Is Nothing Then
                        ' The ID is read first, so bad ID text stops the parse before the name,
                        ' parent, OBS, sequence, GUID and status fields, which then keep the
                        ' previous record's values.
                        mWbsId = xs.Value
                    Else
                        mWbsId = 0
                    End If
                End If
                If mWbsNameName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsNameName)
                    If Not xs Is Nothing Then
                        mWbsName = xs.Value
                    Else
                        mWbsName = ""
                    End If
                End If
                If mWbsParentIdName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsParentIdName)
                    If Not xs Is Nothing Then
                        mWbsParentId = xs.Value
                    Else
                        mWbsParentId = 0
                    End If
                End If
                If mWbsObsIdName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsObsIdName)
                    If Not xs Is Nothing Then
                        mWbsObsId = xs.Value
                    Else
                        mWbsObsId = 0
                    End If
                End If
                If mWbsSequenceNumberName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsSequenceNumberName)
                    If Not xs Is Nothing Then
                        ' Converts to Integer. Text beyond the Integer range throws
                        ' OverflowException and ends the record.
                        mWbsSequenceNumber = xs.Value
                    Else
                        mWbsSequenceNumber = 0
                    End If
                End If
                If mWbsGuidName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsGuidName)
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then
                        mWbsGuid = New Guid(xs.Value)
                    Else
                        mWbsGuid = Guid.Empty
                    End If
                End If
                If mWbsStatusName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v7ns + mWbsStatusName)
                    ' IsNumeric guards only this field. For example, "12.7" passes and is rounded
                    ' to 13 when stored in the Integer.
                    If Not xs Is Nothing AndAlso IsNumeric(xs.Value) Then
                        mWbsStatus = xs.Value
                    Else
                        mWbsStatus = 0
                    End If
                End If
            Catch ex As Exception
                ' Same modal message pattern as the project record. The WBS values read before the
                ' failure stay set.
                MsgBox("P6 WBS Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Parses one activity record. Every activity value is cleared first, so a value that does not
    ''' convert stops the record with the import message and leaves the values after it cleared:
    ''' a record that fails before its dates keeps the no-date sentinels and is skipped by the
    ''' callers. Order: ID and its sub-fields, UID, GUID, description, duration type, durations,
    ''' dates, calendar, WBS, codes. A record without a GUID gets a new one, since the task takes
    ''' it as its own. The code records fill slots 1 to 6 in the order they appear.
    ''' </summary>
    Public WriteOnly Property P6XmlActivityRec() As XElement
        Set(ByVal Value As XElement)
            Dim xs As XElement
            ' Every activity value is reset below before the Try, so a record whose parse fails
            ' part way leaves no values from the previous activity mixed with its own.
            mP6XmlRec = Value
            mP6ActivityID = ""
            mP6ActivityUID = 0
            ' The new GUID is created before the record is read and is replaced only when the GUID
            ' element has text.
            mP6ActivityGUID = Guid.NewGuid
            mP6ActivityDescription = ""
            mP6DurationType = 0
            mPlannedDuration = 0
            mRemainingDuration = 0
            mStart = Date.MaxValue
            mFinish = Date.MinValue
            mStartIsActualDate = False
            mFinishIsActualDate = False
            mP6ActivityCalendarId = 0
            mWbsActivityWbsId = 0
            ' All six code slots are blanked, which also discards the code names LoadSettings put
            ' there.
            mCode1Name = ""
            mCode1Value = ""
            mCode1Description = ""
            mCode2Name = ""
            mCode2Value = ""
            mCode2Description = ""
            mCode3Name = ""
            mCode3Value = ""
            mCode3Description = ""
            mCode4Name = ""
            mCode4Value = ""
            mCode4Description = ""
            mCode5Name = ""
            mCode5Value = ""
            mCode5Description = ""
            mCode6Name = ""
            mCode6Value = ""
            mCode6Description = ""
            ' From here on, the first value that fails to convert ends the whole record; later
            ' fields keep the reset values written above.
            Try
                If mActivityIDName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mActivityIDName)
                    If Not xs Is Nothing Then mP6ActivityID = xs.Value
                End If
                ' Pushes the same full ID into all four sub-fields. Each sub-field's StartPos and
                ' EndPos come from LoadSettings or its own property.
                If mUseActivityIDSubFields Then
                    mActivitySubField1.P6ActivityID = mP6ActivityID
                    mActivitySubField2.P6ActivityID = mP6ActivityID
                    mActivitySubField3.P6ActivityID = mP6ActivityID
                    mActivitySubField4.P6ActivityID = mP6ActivityID
                End If
                If mP6ActivityUidName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mP6ActivityUidName)
                    ' An empty UID element throws on the Long conversion, unlike the GUID,
                    ' duration, calendar and WBS reads, which skip empty text.
                    If Not xs Is Nothing Then mP6ActivityUID = xs.Value
                End If
                If mP6ActivityGUIDName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mP6ActivityGUIDName)
                    ' Empty GUID text keeps the freshly generated GUID, while malformed text
                    ' throws and ends the record before the description.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mP6ActivityGUID = New Guid(xs.Value)
                End If
                If mActivityDescriptionName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mActivityDescriptionName)
                    If Not xs Is Nothing Then mP6ActivityDescription = xs.Value
                End If
                ' P6 names the duration type in words, such as "Fixed Duration and Units"; only a
                ' number is kept.
                If mP6DurationTypeName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mP6DurationTypeName)
                    If Not xs Is Nothing AndAlso IsNumeric(xs.Value) Then mP6DurationType = xs.Value
                End If
                ' Durations are stored as read, in the map's P6ActivityDurationUnits.
                If mPlannedDurationName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mPlannedDurationName)
                    ' Converted to Single using the current culture's decimal separator, so "8,5"
                    ' and "8.5" are read differently depending on the culture.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mPlannedDuration = xs.Value
                End If
                If mRemainingDurationName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mRemainingDurationName)
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mRemainingDuration = xs.Value
                End If
                ' Both readers also set StartIsActualDate and FinishIsActualDate.
                mStart = P6XmlStartDate(mP6XmlRec)
                mFinish = P6XmlFinishDate(mP6XmlRec)
                If mP6ActivityCalendarIdName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mP6ActivityCalendarIdName)
                    ' An element with empty text leaves the calendar ID at 0, the same as a
                    ' missing element.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mP6ActivityCalendarId = xs.Value
                End If
                If mWbsActivityWbsIdName <> "" Then
                    xs = mP6XmlRec.Element(P6v7ns + mWbsActivityWbsIdName)
                    ' This ID links the activity to a WBS record parsed through P6XmlWbsRec, whose
                    ' WbsId can be compared with it.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mWbsActivityWbsId = xs.Value
                End If
                If mP6ActivityCodeRecordName <> "" Then
                    ' Counts code records in document order, so the first code element goes to
                    ' slot 1, the second to slot 2, and so on.
                    Dim iCodeNumber As Integer = 0
                    For Each xCode As XElement In mP6XmlRec.Elements(P6v7ns + mP6ActivityCodeRecordName)
                        iCodeNumber += 1
                        ' Resets the working values for each code record, so a code element
                        ' without a value name does not inherit the previous code's name.
                        mP6ActivityCodeTypeId = 0
                        mP6ActivityCodeValueId = 0
                        mP6ActivityCodeValueName = ""
                        xs = xCode.Element(P6v7ns + mP6ActivityCodeTypeIdName)
                        If Not xs Is Nothing Then mP6ActivityCodeTypeId = xs.Value
                        xs = xCode.Element(P6v7ns + mP6ActivityCodeValueIdName)
                        If Not xs Is Nothing Then mP6ActivityCodeValueId = xs.Value
                        xs = xCode.Element(P6v7ns + mP6ActivityCodeValueNameName)
                        If Not xs Is Nothing Then mP6ActivityCodeValueName = xs.Value
                        ' For example, with eight code records, slots 1 to 6 are filled, records 7
                        ' and 8 are read and then dropped, and the working values end up holding
                        ' record 8.
                        SaveActivityCode(iCodeNumber, mP6ActivityCodeTypeId, mP6ActivityCodeValueId, mP6ActivityCodeValueName)
                    Next
                End If
            Catch ex As Exception
                ' The Catch covers only the parsing after the resets, so a failing record still
                ' leaves a fully reset activity for the caller to read.
                MsgBox("P6 Activity Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    '   Activities Tab
    Public Property P6CalendarsInclude() As Boolean
        Get
            Return mP6CalendarsInclude
        End Get
        Set(ByVal value As Boolean)
            mP6CalendarsInclude = value
        End Set
    End Property

    '   Activities Tab
    Public Property P6ActivityRecordName() As String
        Get
            Return mP6ActivityRecordName
        End Get
        Set(ByVal value As String)
            mP6ActivityRecordName = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, unlike the other activity values; the only way to set it is to parse a record
    ''' through P6XmlActivityRec.
    ''' </summary>
    Public ReadOnly Property P6ActivityID() As String
        Get
            Return mP6ActivityID
        End Get
    End Property

    Public Property P6ActivityUID() As Long
        Get
            Return mP6ActivityUID
        End Get
        Set(ByVal value As Long)
            mP6ActivityUID = value
        End Set
    End Property
    ''' <summary>
    ''' The GUID read from the record, or the one generated during the reset when the record had
    ''' none.
    ''' </summary>
    Public Property P6ActivityGUID() As Guid
        Get
            Return mP6ActivityGUID
        End Get
        Set(ByVal value As Guid)
            mP6ActivityGUID = value
        End Set
    End Property
    Public Property P6DurationType() As Integer
        Get
            Return mP6DurationType
        End Get
        Set(ByVal value As Integer)
            mP6DurationType = value
        End Set
    End Property

    Public Property P6DurationTypeName() As String
        Get
            Return mP6DurationTypeName
        End Get
        Set(ByVal value As String)
            mP6DurationTypeName = value
        End Set
    End Property

    Public Property P6ActivityDurationUnits() As eActivityDurationUnits
        Get
            Return mP6ActivityDurationUnits
        End Get
        Set(ByVal Value As eActivityDurationUnits)
            mP6ActivityDurationUnits = Value
        End Set
    End Property

    Public Property P6ActivityGUIDName() As String
        Get
            Return mP6ActivityGUIDName
        End Get
        Set(ByVal value As String)
            mP6ActivityGUIDName = value
        End Set
    End Property

    Public Property P6ActivityUidName() As String
        Get
            Return mP6ActivityUidName
        End Get
        Set(ByVal value As String)
            mP6ActivityUidName = value
        End Set
    End Property

    ''' <summary>
    ''' Date.MaxValue after a reset or when no start date parses. The setter lets a caller overwrite
    ''' the parsed value.
    ''' </summary>
    Public Property Start() As Date
        Get
            Return mStart
        End Get
        Set(ByVal value As Date)
            mStart = value
        End Set
    End Property

    Public Property Finish() As Date
        Get
            Return mFinish
        End Get
        Set(ByVal value As Date)
            mFinish = value
        End Set
    End Property

    '--------------------------------------------------------------------------------------------
    Public Function P6XmlStartDate(ByVal pXMLRec As XElement) As Date
        ' Returns the actual start if one is present and readable, otherwise the planned start,
        ' otherwise Date.MaxValue. As a side effect it sets the shared StartIsActualDate flag,
        ' which P6XmlActivityRec relies on.
        Dim mStartDate As Date
        Dim pStartDate As String = ""
        Dim strSplit As String()
        Dim DateJoin As String

        Try
            ' The flag is cleared before any reading, so every exit path that does not parse an
            ' actual date leaves it False.
            mStartIsActualDate = False

            ' The planned start is looked at only inside this branch. With no actual-start element
            ' name configured, the result is Date.MaxValue even when a planned start exists.
            If mActualStartName <> "" Then
                '   Read data for actual start then next planned start if that is blank
                Dim resultElement = pXMLRec.Element(P6v7ns + mActualStartName)

                ' A missing actual element leaves the text at "", which sends control to the
                ' planned-start fallback below.
                If resultElement IsNot Nothing Then
                    '   Retrieve the value
                    pStartDate = resultElement.Value

                    '   Make sure a value was returned
                    If pStartDate <> "" Then
                        '   All locales?
                        '   Some locales return a Double value representing an OleAutomation date time
                        '   Handle this data type then a regular Date/Time value
                        If IsDate(pStartDate) Then
                            '   Should be a valid Date/Time type value
                            mStartDate = pStartDate
                            ' Marked as actual only on the three paths that produce a date from
                            ' the actual element.
                            mStartIsActualDate = True
                        Else
                            ' Numeric text is read as an OLE Automation date. For example, "2.5"
                            ' becomes 1 January 1900 at 12:00, since 0 is 30 December 1899 and .5
                            ' is half a day.
                            If IsNumeric(pStartDate) Then
                                Dim pStartDateOLE As Double = pStartDate
                                mStartDate = Date.FromOADate(pStartDateOLE)
                                mStartIsActualDate = True
                            Else
                                '   Format expected:  2007-07-10T17:00:00   
                                pStartDate = Trim$(pStartDate)

                                ' Keeps only the text before the first space and tries it again as
                                ' a date. For example, "10/07/2007 extra" is cut to its first 10
                                ' characters, "10/07/2007", because InStr is 1-based and finds the
                                ' space at position 11.
                                Dim pPos As Integer = InStr(pStartDate, " ")
                                If pPos > 0 Then
                                    '   Some date time format strings have an extra space
                                    pStartDate = Microsoft.VisualBasic.Left(pStartDate, pPos - 1)

                                    If IsDate(pStartDate) Then
                                        mStartDate = pStartDate
                                        mStartIsActualDate = True
                                    Else
                                        '   Set to max date
                                        mStartDate = Date.MaxValue
                                    End If
                                Else
                                    '   Set to max date
                                    mStartDate = Date.MaxValue
                                End If

                            End If
                        End If

                    End If
                End If

                '   If actual start date was blank try to read planned start date
                If pStartDate = "" Then
                    ' Reached only when the actual text was empty. Actual text that failed to
                    ' parse is not empty, so the planned start is skipped and the result stays
                    ' Date.MaxValue.
                    If mPlannedStartName <> "" Then
                        '   Read data for planned start
                        Dim presultElement = pXMLRec.Element(P6v7ns + mPlannedStartName)

                        If presultElement IsNot Nothing Then
                            '   Retrieve the value
                            pStartDate = presultElement.Value

                            '   Make sure a value was returned
                            If pStartDate <> "" Then
                                '   All locales?
                                '   Some locales return a Double value representing an OleAutomation date time
                                '   Handle this data type then a regular Date/Time value
                                If IsDate(pStartDate) Then
                                    '   Should be a valid Date/Time type value
                                    mStartDate = pStartDate
                                Else
                                    ' The same OLE Automation reading as for the actual start, but
                                    ' the flag stays False because the date is planned.
                                    If IsNumeric(pStartDate) Then
                                        Dim pStartDateOLE As Double = pStartDate
                                        mStartDate = Date.FromOADate(pStartDateOLE)
                                    Else
                                        '   Format expected:  2007-07-10T17:00:00   
                                        pStartDate = Trim$(pStartDate)

                                        Dim pPos As Integer = InStr(pStartDate, " ")
                                        If pPos > 0 Then
                                            '   Some date time format strings have an extra space
                                            pStartDate = Microsoft.VisualBasic.Left(pStartDate, pPos - 1)

                                            ' Same first-space trim as above. Planned text that
                                            ' still does not parse gives Date.MaxValue.
                                            If IsDate(pStartDate) Then
                                                mStartDate = pStartDate
                                            Else
                                                '   Set to max date
                                                mStartDate = Date.MaxValue
                                            End If
                                        Else
                                            '   Set to max date
                                            mStartDate = Date.MaxValue
                                        End If

                                    End If
                                End If
                            Else
                                '   Set to max date
                                mStartDate = Date.MaxValue
                            End If
                        Else
                            '   Set to max date
                            mStartDate = Date.MaxValue
                        End If
                    Else
                        '   All start dates are blank?
                        mStartDate = Date.MaxValue
                    End If

                End If
            Else
                ' Reached when no actual-start element name is configured.
                mStartDate = Date.MaxValue
            End If

            ' Every path through the Try assigns mStartDate before this line, so Date.MaxValue is
            ' the only no-date value returned.
            Return mStartDate

        Catch ex As Exception
            ' For example, numeric text such as "1e10" passes IsNumeric, but Date.FromOADate
            ' rejects it with ArgumentException and control arrives here with non-empty text.
            If pStartDate = "" Then
                Return Date.MaxValue
            End If

            ' Splits at the first space and joins the parts again with one space, then returns the
            ' text only if IsDate accepts it. In the "1e10" example this gives Date.MaxValue.
            strSplit = Split(pStartDate, " ", 2)
            If strSplit.Length > 0 Then
                DateJoin = Join(strSplit, " ")
                If IsDate(DateJoin) Then
                    Return DateJoin
                Else
                    Return Date.MaxValue
                End If
            End If
            Return Date.MaxValue

        End Try

    End Function
    ''' <summary>
    ''' Set as a side effect of P6XmlStartDate, so calling that function directly on another record
    ''' also changes this flag.
    ''' </summary>
    Public Property StartIsActualDate() As Boolean
        Get
            Return mStartIsActualDate
        End Get
        Set(ByVal value As Boolean)
            mStartIsActualDate = value
        End Set
    End Property

    Public Property FinishIsActualDate() As Boolean
        Get
            Return mFinishIsActualDate
        End Get
        Set(ByVal value As Boolean)
            mFinishIsActualDate = value
        End Set
    End Property


    Public Function P6XmlFinishDate(ByVal pXMLRec As XElement) As Date
        ' Mirrors P6XmlStartDate but falls back to Date.MinValue instead of Date.MaxValue, and it
        ' sets FinishIsActualDate the same way.
        Dim mFinishDate As Date
        Dim pFinishDate As String = ""
        Dim strSplit As String()
        Dim DateJoin As String

        Try
            mFinishIsActualDate = False

            ' Starts at MinValue, so any path below that assigns nothing still returns the no-date
            ' value for a finish.
            mFinishDate = Date.MinValue

            ' As with the start, the planned finish is only tried when an actual-finish element
            ' name is configured.
            If mActualFinishName <> "" Then
                '   Read data for actual finish then next planned finish if that is blank
                Dim resultElement = pXMLRec.Element(P6v7ns + mActualFinishName)

                If resultElement IsNot Nothing Then
                    '   Retrieve the value
                    pFinishDate = resultElement.Value

                    '   Make sure a value was returned
                    If pFinishDate <> "" Then
                        '   All locales?
                        '   Some locales return a Double value representing an OleAutomation date time
                        '   Handle this data type then a regular Date/Time value
                        If IsDate(pFinishDate) Then
                            '   Should be a valid Date/Time type value
                            mFinishDate = pFinishDate
                            ' Only dates from the actual element set this flag; a planned finish
                            ' leaves it False.
                            mFinishIsActualDate = True
                        Else
                            If IsNumeric(pFinishDate) Then
                                Dim pFinishDateOLE As Double = pFinishDate
                                mFinishDate = Date.FromOADate(pFinishDateOLE)
                                mFinishIsActualDate = True
                            Else
                                '   Format expected:  2007-07-10T17:00:00   
                                pFinishDate = Trim$(pFinishDate)

                                ' Same first-space trim as the start reader. For example,
                                ' "2007-07-10 x" keeps "2007-07-10" and tries it as a date again.
                                Dim pPos As Integer = InStr(pFinishDate, " ")
                                If pPos > 0 Then
                                    '   Some date time format strings have an extra space
                                    pFinishDate = Microsoft.VisualBasic.Left(pFinishDate, pPos - 1)

                                    If IsDate(pFinishDate) Then
                                        mFinishDate = pFinishDate
                                        mFinishIsActualDate = True
                                    Else
                                        '   Set to min date
                                        mFinishDate = Date.MinValue
                                    End If
                                Else
                                    '   Set to min date
                                    mFinishDate = Date.MinValue
                                End If

                            End If
                        End If
                    End If
                End If

                '   If actual finish date was blank try to read planned finish date
                If pFinishDate = "" Then
                    ' Reached only when the actual finish text was empty. Unreadable actual text
                    ' keeps Date.MinValue without trying the planned finish.
                    If mPlannedFinishName <> "" Then
                        '   Read data for planned finish
                        Dim presultElement = pXMLRec.Element(P6v7ns + mPlannedFinishName)

                        If presultElement IsNot Nothing Then
                            '   Retrieve the value
                            pFinishDate = presultElement.Value

                            '   Make sure a value was returned
                            If pFinishDate <> "" Then
                                '   All locales?
                                '   Some locales return a Double value representing an OleAutomation date time
                                '   Handle this data type then a regular Date/Time value
                                If IsDate(pFinishDate) Then
                                    '   Should be a valid Date/Time type value
                                    mFinishDate = pFinishDate
                                Else
                                    If IsNumeric(pFinishDate) Then
                                        Dim pFinishDateOLE As Double = pFinishDate
                                        mFinishDate = Date.FromOADate(pFinishDateOLE)
                                    Else
                                        '   Format expected:  2007-07-10T17:00:00   
                                        pFinishDate = Trim$(pFinishDate)

                                        Dim pPos As Integer = InStr(pFinishDate, " ")
                                        If pPos > 0 Then
                                            '   Some date time format strings have an extra space
                                            pFinishDate = Microsoft.VisualBasic.Left(pFinishDate, pPos - 1)

                                            If IsDate(pFinishDate) Then
                                                mFinishDate = pFinishDate
                                            Else
                                                '   Set to min date
                                                mFinishDate = Date.MinValue
                                            End If
                                        Else
                                            '   Set to min date
                                            mFinishDate = Date.MinValue
                                        End If

                                    End If
                                End If
                            Else
                                '   Set to min date
                                mFinishDate = Date.MinValue
                            End If
                        Else
                            '   Set to min date
                            mFinishDate = Date.MinValue
                        End If

                    Else
                        '   Set to min date
                        mFinishDate = Date.MinValue
                    End If

                End If
            Else
                ' Reached when no actual-finish element name is configured.
                mFinishDate = Date.MinValue
            End If

            Return mFinishDate

        Catch ex As Exception
            ' Empty text means the exception happened before any value was read, so the no-date
            ' value is returned directly.
            If pFinishDate = "" Then
                Return Date.MinValue
            End If

            strSplit = Split(pFinishDate, " ", 2)
            ' Split with a limit of 2 always returns at least one element, so this branch is
            ' always taken and the final Return below is never reached.
            If strSplit.Length > 0 Then
                DateJoin = Join(strSplit, " ")
                If IsDate(DateJoin) Then
                    Return DateJoin
                Else
                    Return Date.MinValue
                End If
            End If
            Return Date.MinValue

        End Try
    End Function

#End Region

#Region "XML File Names and File Locations"
    ''' <summary>
    ''' Stored and persisted only; this class does not branch on any of the three data-location
    ''' choices.
    ''' </summary>
    Public Property P6SuccessorsXMLDataLocation() As eP6XMLDataLocation
        Get
            Return mP6SuccessorsXMLDataLocation
        End Get
        Set(ByVal Value As eP6XMLDataLocation)
            mP6SuccessorsXMLDataLocation = Value
        End Set
    End Property

    Public Property P6CodesXMLDataLocation() As eP6XMLDataLocation
        Get
            Return mP6CodesXMLDataLocation
        End Get
        Set(ByVal Value As eP6XMLDataLocation)
            mP6CodesXMLDataLocation = Value
        End Set
    End Property

    Public Property P6CalendarsXMLDataLocation() As eP6XMLDataLocation
        Get
            Return mP6CalendarsXMLDataLocation
        End Get
        Set(ByVal Value As eP6XMLDataLocation)
            mP6CalendarsXMLDataLocation = Value
        End Set
    End Property

    '   Calendars XML File info
    Public Property P6CalendarsLastXMLFileName() As String
        Get
            Return mP6CalendarsLastXMLFileName
        End Get
        Set(ByVal value As String)
            mP6CalendarsLastXMLFileName = value
        End Set
    End Property

    Public Property P6CalendarsLastXMLFileLocation() As String
        Get
            Return mP6CalendarsLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mP6CalendarsLastXMLFileLocation = value
        End Set
    End Property

    Public ReadOnly Property P6CalendarsLastXMLFilePath() As String
        Get
            ' Joins the folder and name with a backslash. For example, "C:\Data" and "cal.xml"
            ' give "C:\Data\cal.xml", and an empty folder gives "\cal.xml".
            Return mP6CalendarsLastXMLFileLocation & "\" & mP6CalendarsLastXMLFileName
        End Get
    End Property

    '   Activities XML File info
    Public Property P6ActivitiesLastXMLFileName() As String
        Get
            Return mP6ActivitiesLastXMLFileName
        End Get
        Set(ByVal value As String)
            mP6ActivitiesLastXMLFileName = value
        End Set
    End Property

    Public Property P6ActivitiesLastXMLFileLocation() As String
        Get
            Return mP6ActivitiesLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mP6ActivitiesLastXMLFileLocation = value
        End Set
    End Property

    Public ReadOnly Property P6ActivitysLastXMLFilePath() As String
        Get
            ' Built the same way as the calendars path, from the activities folder and file name.
            Return mP6ActivitiesLastXMLFileLocation & "\" & mP6ActivitiesLastXMLFileName
        End Get
    End Property

    '   Successor Tab File info
    Public Property P6SuccessorsLastXMLFileName() As String
        Get
            Return mP6SuccessorsLastXMLFileName
        End Get
        Set(ByVal value As String)
            mP6SuccessorsLastXMLFileName = value
        End Set
    End Property

    Public Property P6SuccessorsLastXMLFileLocation() As String
        Get
            Return mP6SuccessorsLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mP6SuccessorsLastXMLFileLocation = value
        End Set
    End Property

    Public ReadOnly Property P6SuccessorsLastXMLFilePath() As String
        Get
            ' Built from the successors folder and file name with a backslash between them.
            Return mP6SuccessorsLastXMLFileLocation & "\" & mP6SuccessorsLastXMLFileName
        End Get
    End Property

    '   Codes Tab File info
    Public Property P6CodesLastXMLFileName() As String
        Get
            Return mP6CodesLastXMLFileName
        End Get
        Set(ByVal value As String)
            mP6CodesLastXMLFileName = value
        End Set
    End Property

    Public ReadOnly Property P6CodesLastXMLFilePath() As String
        Get
            ' Its folder comes from P6CodesLastXMLFileLocation, which is defined with the code tab
            ' properties further down.
            Return mP6CodesLastXMLFileLocation & "\" & mP6CodesLastXMLFileName
        End Get
    End Property
#End Region

#Region "Activities Codes Tab Data"
    ''' <summary>
    ''' These names locate the type ID, value ID and value name inside each code element nested in
    ''' an activity.
    ''' </summary>
    Public Property P6ActivityCodeTypeIdName() As String
        Get
            Return mP6ActivityCodeTypeIdName
        End Get
        Set(ByVal value As String)
            mP6ActivityCodeTypeIdName = value
        End Set
    End Property

    ''' <summary>
    ''' After an activity is parsed, this holds the type ID of its last code record, or 0 when that
    ''' record had no type ID element.
    ''' </summary>
    Public Property P6ActivityCodeTypeId() As Integer
        Get
            Return mP6ActivityCodeTypeId
        End Get
        Set(ByVal value As Integer)
            mP6ActivityCodeTypeId = value
        End Set
    End Property

    Public Property P6ActivityCodeValueIdName() As String
        Get
            Return mP6ActivityCodeValueIdName
        End Get
        Set(ByVal value As String)
            mP6ActivityCodeValueIdName = value
        End Set
    End Property

    Public Property P6ActivityCodeValueId() As Integer
        Get
            Return mP6ActivityCodeValueId
        End Get
        Set(ByVal value As Integer)
            mP6ActivityCodeValueId = value
        End Set
    End Property

    Public Property P6ActivityCodeValueNameName() As String
        Get
            Return mP6ActivityCodeValueNameName
        End Get
        Set(ByVal value As String)
            mP6ActivityCodeValueNameName = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the value name of the last code record read from the current activity.
    ''' </summary>
    Public Property P6ActivityCodeValueName() As String
        Get
            Return mP6ActivityCodeValueName
        End Get
        Set(ByVal value As String)
            mP6ActivityCodeValueName = value
        End Set
    End Property


    '-------------------------------------------------------------------------
    '   Codes Tab block info:
    Public Property P6ActivityCodeRecordName() As String
        Get
            ' Name of the code elements nested in an activity record. When it is "",
            ' P6XmlActivityRec reads no codes.
            Return mP6ActivityCodeRecordName
        End Get
        Set(ByVal value As String)
            mP6ActivityCodeRecordName = value
        End Set
    End Property

    ''' <summary>
    ''' Element names for a separate list of code records. They are persisted only and not used by
    ''' the activity parsing in this class.
    ''' </summary>
    Public Property P6CodeActivityCodeRecordName() As String
        Get
            Return mP6CodeActivityCodeRecordName
        End Get
        Set(ByVal value As String)
            mP6CodeActivityCodeRecordName = value
        End Set
    End Property

    Public Property P6CodeActivityTypeIDName() As String
        Get
            Return mP6CodeActivityTypeIDName
        End Get
        Set(ByVal value As String)
            mP6CodeActivityTypeIDName = value
        End Set
    End Property

    Public Property P6CodeActivityCodeIDName() As String
        Get
            Return mP6CodeActivityCodeIDName
        End Get
        Set(ByVal value As String)
            mP6CodeActivityCodeIDName = value
        End Set
    End Property

    Public Property P6CodeActivityCodeValueName() As String
        Get
            Return mP6CodeActivityCodeValueName
        End Get
        Set(ByVal value As String)
            mP6CodeActivityCodeValueName = value
        End Set
    End Property

    Public Property P6CodeActivityCodeDescriptionName() As String
        Get
            Return mP6CodeActivityCodeDescriptionName
        End Get
        Set(ByVal value As String)
            mP6CodeActivityCodeDescriptionName = value
        End Set
    End Property


    ''' <summary>
    ''' Supplies the folder part of P6CodesLastXMLFilePath.
    ''' </summary>
    Public Property P6CodesLastXMLFileLocation() As String
        Get
            Return mP6CodesLastXMLFileLocation
        End Get
        Set(ByVal value As String)
            mP6CodesLastXMLFileLocation = value
        End Set
    End Property



#End Region


#Region "Successors Tab Data"
    '   Successors Tab block info:
    Public Property P6SuccessorRecordName() As String
        Get
            ' Successor element names are exposed for callers and persisted; this class itself
            ' never reads successor records.
            Return mP6SuccessorRecordName
        End Get
        Set(ByVal value As String)
            mP6SuccessorRecordName = value
        End Set
    End Property

    Public Property P6SuccessorPredecessorActivityIDName() As String
        Get
            Return mP6SuccessorPredecessorsActivityIDName
        End Get
        Set(ByVal value As String)
            mP6SuccessorPredecessorsActivityIDName = value
        End Set
    End Property
    Public Property P6SuccessorActivityIDName() As String
        Get
            Return mP6SuccessorActivityIDName
        End Get
        Set(ByVal value As String)
            mP6SuccessorActivityIDName = value
        End Set
    End Property

    Public Property P6SuccessorRelationTypeName() As String
        Get
            Return mP6SuccessorRelationTypeName
        End Get
        Set(ByVal value As String)
            mP6SuccessorRelationTypeName = value
        End Set
    End Property

    Public Property P6SuccessorRelationLagDaysName() As String
        Get
            Return mP6SuccessorRelationLagDaysName
        End Get
        Set(ByVal value As String)
            mP6SuccessorRelationLagDaysName = value
        End Set
    End Property

    ''' <summary>
    ''' Persisted as P6RelationLagUnits; this class applies no lag conversion.
    ''' </summary>
    Public Property P6SuccessorRelationLagUnits() As eLinkLagDurationUnits
        Get
            Return mP6SuccessorRelationLagUnits
        End Get
        Set(ByVal Value As eLinkLagDurationUnits)
            mP6SuccessorRelationLagUnits = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps a numeric relation code read by the caller onto an eRelationType by comparing it
    ''' against the four configured codes.
    ''' </summary>
    Public Function DalreliaLinkType(ByVal pP6LinkType As Integer) As eRelationType
        Select Case pP6LinkType
            ' Case expressions are tested top to bottom, SS first. For example, if SS and FS are
            ' both configured as 1, an input of 1 gives StartToStart.
            Case mP6RelationTypeSS
                DalreliaLinkType = eRelationType.StartToStart
            Case mP6RelationTypeFS
                DalreliaLinkType = eRelationType.FinishToStart
            Case mP6RelationTypeFF
                DalreliaLinkType = eRelationType.FinishToFinish
            Case mP6RelationTypeSF
                DalreliaLinkType = eRelationType.StartToFinish
            ' Any code that matches none of the four gives FinishToStart. For example, with codes
            ' 1 to 4 configured, an input of 7 is treated as finish to start.
            Case Else
                DalreliaLinkType = eRelationType.FinishToStart
        End Select
    End Function

    ''' <summary>
    ''' Changing a code here affects DalreliaLinkType at once and is kept only after SaveSettings.
    ''' </summary>
    Public Property P6RelationTypeFS() As Integer
        Get
            Return mP6RelationTypeFS
        End Get
        Set(ByVal value As Integer)
            mP6RelationTypeFS = value
        End Set
    End Property

    Public Property P6RelationTypeFF() As Integer
        Get
            Return mP6RelationTypeFF
        End Get
        Set(ByVal value As Integer)
            mP6RelationTypeFF = value
        End Set
    End Property

    Public Property P6RelationTypeSS() As Integer
        Get
            Return mP6RelationTypeSS
        End Get
        Set(ByVal value As Integer)
            mP6RelationTypeSS = value
        End Set
    End Property

    Public Property P6RelationTypeSF() As Integer
        Get
            Return mP6RelationTypeSF
        End Get
        Set(ByVal value As Integer)
            mP6RelationTypeSF = value
        End Set
    End Property

    '   Include a successor with or without activities
    Public Property P6SuccessorIncludeRelationships() As Boolean
        Get
            ' Persisted as P6SuccessorIncludeRelationships; it is not checked anywhere in this
            ' class.
            Return mP6SuccessorIncludeRelationships
        End Get
        Set(ByVal value As Boolean)
            mP6SuccessorIncludeRelationships = value
        End Set
    End Property

    ''' <summary>
    ''' Persisted as P6CodeIncludeActivityCodes; the activity code loop does not depend on it.
    ''' </summary>
    Public Property P6CodeIncludeActivityCodes() As Boolean
        Get
            Return mP6CodeIncludeActivityCodes
        End Get
        Set(ByVal value As Boolean)
            mP6CodeIncludeActivityCodes = value
        End Set
    End Property
#End Region


#Region "Calendar Tab Data"
    '   Calendar Tab    555
    '   GroupBox 1:
    Public Property P6CalendarHolidayDateName() As String
        Get
            ' The holiday names are stored, loaded and saved. No method in this class parses
            ' holiday records with them.
            Return mP6CalendarHolidayDateName
        End Get
        Set(ByVal value As String)
            mP6CalendarHolidayDateName = value
        End Set
    End Property

    Public Property P6CalendarHolidayRecordName() As String
        Get
            Return mP6CalendarHolidayRecordName
        End Get
        Set(ByVal value As String)
            mP6CalendarHolidayRecordName = value
        End Set
    End Property

    Public Property P6CalendarHolidayName() As String
        Get
            Return mP6CalendarHolidayName
        End Get
        Set(ByVal value As String)
            mP6CalendarHolidayName = value
        End Set
    End Property

    Public Property P6CalendarHolidayWorkTimeName() As String
        Get
            Return mP6CalendarHolidayWorkTimeName
        End Get
        Set(ByVal value As String)
            mP6CalendarHolidayWorkTimeName = value
        End Set
    End Property

    Public Property P6CalendarIsDefaultFlagName() As String
        Get
            Return mP6CalendarIsDefaultFlagName
        End Get
        Set(ByVal value As String)
            mP6CalendarIsDefaultFlagName = value
        End Set
    End Property
    '   GroupBox 2:
    Public Property P6CalendarIdName() As String
        Get
            ' Calendar record names for the caller's calendar import. This class only keeps and
            ' persists them.
            Return mP6CalendarIdName
        End Get
        Set(ByVal value As String)
            mP6CalendarIdName = value
        End Set
    End Property

    Public Property P6CalendarDescriptionName() As String
        Get
            Return mP6CalendarDescriptionName
        End Get
        Set(ByVal value As String)
            mP6CalendarDescriptionName = value
        End Set
    End Property

    Public Property P6CalendarRecordName() As String
        Get
            Return mP6CalendarRecordName
        End Get
        Set(ByVal value As String)
            mP6CalendarRecordName = value
        End Set
    End Property

    Public Property P6CalendarWorkHoursRecordName() As String
        Get
            Return mP6CalendarWorkHoursRecordName
        End Get
        Set(ByVal value As String)
            mP6CalendarWorkHoursRecordName = value
        End Set
    End Property


    ''' <summary>
    ''' Names the work-week element inside a calendar record, which holds the work-hours entries
    ''' named below.
    ''' </summary>
    Public Property P6CalendarWorkWeekRecordName() As String
        Get
            Return mP6CalendarWorkWeekRecordName
        End Get
        Set(ByVal value As String)
            mP6CalendarWorkWeekRecordName = value
        End Set
    End Property


    Public Property P6CalendarWorkHoursDayOfWeekName() As String
        Get
            Return mP6CalendarWorkHoursDayOfWeekName
        End Get
        Set(ByVal value As String)
            mP6CalendarWorkHoursDayOfWeekName = value
        End Set
    End Property

    Public Property P6CalendarWorkTimeRecordName() As String
        Get
            Return mP6CalendarWorkTimeRecordName
        End Get
        Set(ByVal value As String)
            mP6CalendarWorkTimeRecordName = value
        End Set
    End Property

    Public Property P6CalendarWorkTimeFinishName() As String
        Get
            Return mP6CalendarWorkTimeFinishName
        End Get
        Set(ByVal value As String)
            mP6CalendarWorkTimeFinishName = value
        End Set
    End Property


    ''' <summary>
    ''' Pairs with P6CalendarWorkTimeFinishName to name each time slot's start and finish elements.
    ''' </summary>
    Public Property P6CalendarWorkTimeStartName() As String
        Get
            Return mP6CalendarWorkTimeStartName
        End Get
        Set(ByVal value As String)
            mP6CalendarWorkTimeStartName = value
        End Set
    End Property
#End Region

End Class
