' Maps configurable element names onto the fields of P6 XML export records and holds the values
' parsed from the last project, WBS and activity record. New calls LoadSettings, which fills the
' element names and import options from My.Settings, and SaveSettings writes them back. A caller
' assigns an XElement to P6XmlProjectRec, P6XmlWbsRec or P6XmlActivityRec. Each setter looks up
' child elements by the configured names in the P6v2ns namespace, and the caller then reads the
' plain properties until the next record is assigned. Activity parsing uses P6XmlStartDate and
' P6XmlFinishDate for dates and SaveActivityCode for up to six code slots, and DalreliaLinkType
' turns a numeric relationship code into an eRelationType.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml.Linq

Public Class cP6v2ImportMap

    ''' <summary>
    ''' Every lookup in this class joins this namespace with a configured local name. In an export
    ''' whose elements have no namespace, or a different one, nothing matches, and each field takes
    ''' its missing-element default.
    ''' </summary>
    Private P6v2ns As XNamespace = "http://schemas.primavera.com/2008/API/6.2/prmbo"

    ''' <summary>
    ''' Field initializers run before this body. Names such as WbsIdName first get their literal
    ''' defaults, and LoadSettings then replaces them with stored settings. Names that LoadSettings
    ''' does not read, such as ProjectIDName, keep their literals.
    ''' </summary>
    Public Sub New()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Persisted under P6UseCustomBandGroups by SaveSettings and restored by LoadSettings; no other
    ''' code in this class reads it.
    ''' </summary>
    Private mUseCustomBandGroups As Boolean
    Public Property UseCustomBandGroups() As Boolean
        Get
            UseCustomBandGroups = mUseCustomBandGroups
        End Get
        Set(ByVal Value As Boolean)
            mUseCustomBandGroups = Value
        End Set
    End Property
    ''' <summary>
    ''' Persisted under P6UseWbsForActivityBands. This class only stores the flag; the WBS id of
    ''' each activity is parsed into WbsActivityWbsId.
    ''' </summary>
    Private mUseWbsForActivityBands As Boolean
    Public Property UseWbsForActivityBands() As Boolean
        Get
            UseWbsForActivityBands = mUseWbsForActivityBands
        End Get
        Set(ByVal Value As Boolean)
            mUseWbsForActivityBands = Value
        End Set
    End Property
    ''' <summary>
    ''' Local name of the activity element whose text becomes P6ActivityID. When it is empty the
    ''' lookup is skipped, and every activity keeps the ID "" that P6XmlActivityRec sets at its
    ''' start.
    ''' </summary>
    Private mActivityIDName As String
    Public Property ActivityIDName() As String
        Get
            ActivityIDName = mActivityIDName
        End Get
        Set(ByVal Value As String)
            mActivityIDName = Value
        End Set
    End Property
    Private mActivityDescriptionName As String
    'The actual field that will be saved to the DalreliaActivity.Description field
    Public Property ActivityDescriptionName() As String
        Get
            ActivityDescriptionName = mActivityDescriptionName
        End Get
        Set(ByVal Value As String)
            mActivityDescriptionName = Value
        End Set
    End Property
    'The value of that field gets saved here so it can be retreived if the DalreliaActivity.Description field
    'will have a value based on the sub fields of the ActivityID
    Private mP6ActivityDescription As String
    ''' <summary>
    ''' Set to "" at the start of every activity record, then filled from the
    ''' ActivityDescriptionName element when that element exists.
    ''' </summary>
    Public Property P6ActivityDescription() As String
        Get
            P6ActivityDescription = mP6ActivityDescription
        End Get
        Set(ByVal Value As String)
            mP6ActivityDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds 0 when the element is missing or empty, or when parsing stopped before the calendar
    ''' step. Text that is not numeric throws during conversion and ends the record.
    ''' </summary>
    Private mP6ActivityCalendarId As Integer
    Public Property P6ActivityCalendarId() As Integer
        Get
            P6ActivityCalendarId = mP6ActivityCalendarId
        End Get
        Set(ByVal Value As Integer)
            mP6ActivityCalendarId = Value
        End Set
    End Property
    ''' <summary>
    ''' Element name for the activity calendar id, persisted as P6ActivityCalendarIDName. When it is
    ''' empty, P6ActivityCalendarId stays 0 for every activity.
    ''' </summary>
    Private mP6ActivityCalendarIdName As String
    Public Property P6ActivityCalendarIdName() As String
        Get
            P6ActivityCalendarIdName = mP6ActivityCalendarIdName
        End Get
        Set(ByVal Value As String)
            mP6ActivityCalendarIdName = Value
        End Set
    End Property
    Private mPlannedDurationName As String
    'The actual field that will be saved to the DalreliaActivity.OriginalDuration field
    Public Property PlannedDurationName() As String
        Get
            PlannedDurationName = mPlannedDurationName
        End Get
        Set(ByVal Value As String)
            mPlannedDurationName = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds 0 after a record whose planned duration element is missing or empty; a fractional
    ''' value such as 2.5 is kept as read.
    ''' </summary>
    Private mPlannedDuration As Single
    'The value of that field gets saved here so it can be retreived if the DalreliaActivity.OriginalDuration field
    'gets calculated from the day field of the planned start and planned finish dates
    Public Property PlannedDuration() As Single
        Get
            PlannedDuration = mPlannedDuration
        End Get
        Set(ByVal Value As Single)
            mPlannedDuration = Value
        End Set
    End Property
    ''' <summary>
    ''' When this is empty the lookup is skipped, so RemainingDuration is 0 for every activity
    ''' parsed.
    ''' </summary>
    Private mRemainingDurationName As String
    Public Property RemainingDurationName() As String
        Get
            RemainingDurationName = mRemainingDurationName
        End Get
        Set(ByVal Value As String)
            mRemainingDurationName = Value
        End Set
    End Property
    ''' <summary>
    ''' Set to 0 before each activity record and overwritten only by a non-empty element that
    ''' converts to Single.
    ''' </summary>
    Private mRemainingDuration As Single
    Public Property RemainingDuration() As Single
        Get
            RemainingDuration = mRemainingDuration
        End Get
        Set(ByVal Value As Single)
            mRemainingDuration = Value
        End Set
    End Property
    ''' <summary>
    ''' Used by P6XmlStartDate only when the actual-start element is absent or has empty text.
    ''' </summary>
    Private mPlannedStartName As String
    Public Property PlannedStartName() As String
        Get
            PlannedStartName = mPlannedStartName
        End Get
        Set(ByVal Value As String)
            mPlannedStartName = Value
        End Set
    End Property
    ''' <summary>
    ''' An empty value makes P6XmlStartDate return Date.MaxValue at once, without trying
    ''' PlannedStartName.
    ''' </summary>
    Private mActualStartName As String
    Public Property ActualStartName() As String
        Get
            ActualStartName = mActualStartName
        End Get
        Set(ByVal Value As String)
            mActualStartName = Value
        End Set
    End Property
    ''' <summary>
    ''' Used by P6XmlFinishDate only when the actual-finish element is absent or has empty text.
    ''' </summary>
    Private mPlannedFinishName As String
    Public Property PlannedFinishName() As String
        Get
            PlannedFinishName = mPlannedFinishName
        End Get
        Set(ByVal Value As String)
            mPlannedFinishName = Value
        End Set
    End Property
    ''' <summary>
    ''' An empty value makes P6XmlFinishDate return DateTime.MinValue at once, without trying
    ''' PlannedFinishName.
    ''' </summary>
    Private mActualFinishName As String
    Public Property ActualFinishName() As String
        Get
            ActualFinishName = mActualFinishName
        End Get
        Set(ByVal Value As String)
            mActualFinishName = Value
        End Set
    End Property
    ''' <summary>
    ''' The six group levels are persisted as P6GroupLevel1 to P6GroupLevel6. The None initializer
    ''' lasts only until the constructor's LoadSettings overwrites it.
    ''' </summary>
    Private mGroupLevel1 As eP6GroupItem = eP6GroupItem.None
    Public Property GroupLevel1() As eP6GroupItem
        Get
            GroupLevel1 = mGroupLevel1
        End Get
        Set(ByVal Value As eP6GroupItem)
            mGroupLevel1 = Value
        End Set
    End Property
    Private mGroupLevel2 As eP6GroupItem = eP6GroupItem.None
    Public Property GroupLevel2() As eP6GroupItem
        Get
            GroupLevel2 = mGroupLevel2
        End Get
        Set(ByVal Value As eP6GroupItem)
            mGroupLevel2 = Value
        End Set
    End Property
    Private mGroupLevel3 As eP6GroupItem = eP6GroupItem.None
    Public Property GroupLevel3() As eP6GroupItem
        Get
            GroupLevel3 = mGroupLevel3
        End Get
        Set(ByVal Value As eP6GroupItem)
            mGroupLevel3 = Value
        End Set
    End Property
    Private mGroupLevel4 As eP6GroupItem = eP6GroupItem.None
    Public Property GroupLevel4() As eP6GroupItem
        Get
            GroupLevel4 = mGroupLevel4
        End Get
        Set(ByVal Value As eP6GroupItem)
            mGroupLevel4 = Value
        End Set
    End Property
    Private mGroupLevel5 As eP6GroupItem = eP6GroupItem.None
    Public Property GroupLevel5() As eP6GroupItem
        Get
            GroupLevel5 = mGroupLevel5
        End Get
        Set(ByVal Value As eP6GroupItem)
            mGroupLevel5 = Value
        End Set
    End Property
    Private mGroupLevel6 As eP6GroupItem = eP6GroupItem.None
    Public Property GroupLevel6() As eP6GroupItem
        Get
            GroupLevel6 = mGroupLevel6
        End Get
        Set(ByVal Value As eP6GroupItem)
            mGroupLevel6 = Value
        End Set
    End Property
    ''' <summary>
    ''' A list keyed and sorted by integer. LoadSettings and SaveSettings work on the four
    ''' ActivitySubFieldN properties instead, so entries added here are not persisted by this class.
    ''' </summary>
    Private mActivitySubFields As New SortedList(Of Integer, cP6ActivityIDSubField)
    Public Property ActivitySubFields() As SortedList(Of Integer, cP6ActivityIDSubField)
        Get
            ActivitySubFields = mActivitySubFields
        End Get
        Set(ByVal Value As SortedList(Of Integer, cP6ActivityIDSubField))
            mActivitySubFields = Value
        End Set
    End Property

    Private mActivitySubFieldList As IList(Of cP6ActivityIDSubField) = mActivitySubFields.Values

    ''' <summary>
    ''' Chooses what DalreliaActivityID returns: the whole P6ActivityID or one of the four sub-field
    ''' values. Persisted under P6ActivityIDFromField.
    ''' </summary>
    Private mActivityIDFromField As eP6ActivityIDFromField
    Public Property ActivityIDFromField() As eP6ActivityIDFromField
        Get
            ActivityIDFromField = mActivityIDFromField
        End Get
        Set(ByVal Value As eP6ActivityIDFromField)
            mActivityIDFromField = Value
        End Set
    End Property
    Private mDalreliaActivityID As String
    ''' <summary>
    ''' Recomputed on every read from the activity parsed last, so the cached field only mirrors the
    ''' most recent result. WholeField returns P6ActivityID unchanged. SubField1 to SubField4 return
    ''' that sub-field's FieldValue, which follows the current activity only if P6XmlActivityRec
    ''' passed the ID to it, that is, when UseActivityIDSubFields is True. Any other enum value
    ''' gives "".
    ''' </summary>
    Public ReadOnly Property DalreliaActivityID() As String
        Get
            Select Case mActivityIDFromField
                Case eP6ActivityIDFromField.WholeField
                    mDalreliaActivityID = mP6ActivityID
                Case eP6ActivityIDFromField.SubField1
                    ' Throws NullReferenceException if ActivitySubField1 has been set to Nothing.
                    ' Otherwise LoadSettings ensures an instance exists.
                    mDalreliaActivityID = mActivitySubField1.FieldValue

                Case eP6ActivityIDFromField.SubField2
                    mDalreliaActivityID = mActivitySubField2.FieldValue

                Case eP6ActivityIDFromField.SubField3
                    mDalreliaActivityID = mActivitySubField3.FieldValue

                Case eP6ActivityIDFromField.SubField4
                    mDalreliaActivityID = mActivitySubField4.FieldValue

                Case Else
                    mDalreliaActivityID = ""
            End Select
            DalreliaActivityID = mDalreliaActivityID
        End Get
    End Property
    ''' <summary>
    ''' LoadSettings replaces all four sub-field objects with new instances. A reference taken
    ''' before a reload keeps the old object, which no longer receives activity IDs from
    ''' P6XmlActivityRec.
    ''' </summary>
    Private mActivitySubField1 As cP6ActivityIDSubField
    Public Property ActivitySubField1() As cP6ActivityIDSubField
        Get
            ActivitySubField1 = mActivitySubField1
        End Get
        Set(ByVal Value As cP6ActivityIDSubField)
            mActivitySubField1 = Value
        End Set
    End Property
    Private mActivitySubField2 As cP6ActivityIDSubField
    Public Property ActivitySubField2() As cP6ActivityIDSubField
        Get
            ActivitySubField2 = mActivitySubField2
        End Get
        Set(ByVal Value As cP6ActivityIDSubField)
            mActivitySubField2 = Value
        End Set
    End Property
    Private mActivitySubField3 As cP6ActivityIDSubField
    Public Property ActivitySubField3() As cP6ActivityIDSubField
        Get
            ActivitySubField3 = mActivitySubField3
        End Get
        Set(ByVal Value As cP6ActivityIDSubField)
            mActivitySubField3 = Value
        End Set
    End Property
    Private mActivitySubField4 As cP6ActivityIDSubField
    Public Property ActivitySubField4() As cP6ActivityIDSubField
        Get
            ActivitySubField4 = mActivitySubField4
        End Get
        Set(ByVal Value As cP6ActivityIDSubField)
            mActivitySubField4 = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, P6XmlActivityRec copies each activity's full ID into all four sub-fields right
    ''' after reading it. The copy happens before any other field is parsed.
    ''' </summary>
    Private mUseActivityIDSubFields As Boolean = False
    Public Property UseActivityIDSubFields() As Boolean
        Get
            UseActivityIDSubFields = mUseActivityIDSubFields
        End Get
        Set(ByVal Value As Boolean)
            mUseActivityIDSubFields = Value
        End Set
    End Property
    ''' <summary>
    ''' Held in memory only. SaveSettings stores each sub-field's own Level under
    ''' P6ActivityIDSubFieldNGroupLevel, and LoadSettings never sets these four properties.
    ''' </summary>
    Private mGroupByActivityIDSubFields1Level As Integer
    Public Property GroupByActivityIDSubFields1Level() As Integer
        Get
            GroupByActivityIDSubFields1Level = mGroupByActivityIDSubFields1Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields1Level = Value
        End Set
    End Property
    Private mGroupByActivityIDSubFields2Level As Integer
    Public Property GroupByActivityIDSubFields2Level() As Integer
        Get
            GroupByActivityIDSubFields2Level = mGroupByActivityIDSubFields2Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields2Level = Value
        End Set
    End Property
    Private mGroupByActivityIDSubFields3Level As Integer
    Public Property GroupByActivityIDSubFields3Level() As Integer
        Get
            GroupByActivityIDSubFields3Level = mGroupByActivityIDSubFields3Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields3Level = Value
        End Set
    End Property
    Private mGroupByActivityIDSubFields4Level As Integer
    Public Property GroupByActivityIDSubFields4Level() As Integer
        Get
            GroupByActivityIDSubFields4Level = mGroupByActivityIDSubFields4Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields4Level = Value
        End Set
    End Property

    ''' <summary>
    ''' The four flags are persisted as P6GroupByActivityIDSubFields1 to 4 and read back unchanged
    ''' by LoadSettings.
    ''' </summary>
    Private mGroupByActivityIDSubFields1 As Boolean
    Public Property GroupByActivityIDSubFields1() As Boolean
        Get
            GroupByActivityIDSubFields1 = mGroupByActivityIDSubFields1
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields1 = Value
        End Set
    End Property
    Private mGroupByActivityIDSubFields2 As Boolean
    Public Property GroupByActivityIDSubFields2() As Boolean
        Get
            GroupByActivityIDSubFields2 = mGroupByActivityIDSubFields2
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields2 = Value
        End Set
    End Property
    Private mGroupByActivityIDSubFields3 As Boolean
    Public Property GroupByActivityIDSubFields3() As Boolean
        Get
            GroupByActivityIDSubFields3 = mGroupByActivityIDSubFields3
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields3 = Value
        End Set
    End Property
    Private mGroupByActivityIDSubFields4 As Boolean
    Public Property GroupByActivityIDSubFields4() As Boolean
        Get
            GroupByActivityIDSubFields4 = mGroupByActivityIDSubFields4
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields4 = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored together with GroupDescriptionCharacters as one number. A stored count above 0 means
    ''' on; see SaveSettings and LoadSettings.
    ''' </summary>
    Private mGroupByDescription As Boolean = False
    Public Property GroupByDescription() As Boolean
        Get
            GroupByDescription = mGroupByDescription
        End Get
        Set(ByVal value As Boolean)
            mGroupByDescription = value
        End Set
    End Property
    ''' <summary>
    ''' The initializer value 1 lasts only until LoadSettings, which sets 0 whenever the stored
    ''' count is not above 0.
    ''' </summary>
    Private mGroupDescriptionCharacters As Integer = 1
    Public Property GroupDescriptionCharacters() As Integer
        Get
            GroupDescriptionCharacters = mGroupDescriptionCharacters
        End Get
        Set(ByVal value As Integer)
            mGroupDescriptionCharacters = value
        End Set
    End Property
    ''' <summary>
    ''' Held in memory only; neither SaveSettings nor LoadSettings reads or writes it.
    ''' </summary>
    Private mGroupDescriptionLevel As Integer
    Public Property GroupDescriptionLevel() As Integer
        Get
            GroupDescriptionLevel = mGroupDescriptionLevel
        End Get
        Set(ByVal value As Integer)
            mGroupDescriptionLevel = value
        End Set
    End Property
    ''' <summary>
    ''' GroupByCode1 to 6 and GroupCode1Level to 6 are held in memory only. Settings never store
    ''' them, so a new instance always starts with False and 0.
    ''' </summary>
    Private mGroupByCode1 As Boolean = False
    Public Property GroupByCode1() As Boolean
        Get
            GroupByCode1 = mGroupByCode1
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode1 = Value
        End Set
    End Property
    Private mGroupCode1Level As Integer = 0
    Public Property GroupCode1Level() As Integer
        Get
            GroupCode1Level = mGroupCode1Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode1Level = Value
        End Set
    End Property
    Private mGroupByCode2 As Boolean = False
    Public Property GroupByCode2() As Boolean
        Get
            GroupByCode2 = mGroupByCode2
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode2 = Value
        End Set
    End Property
    Private mGroupCode2Level As Integer = 0
    Public Property GroupCode2Level() As Integer
        Get
            GroupCode2Level = mGroupCode2Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode2Level = Value
        End Set
    End Property
    Private mGroupByCode3 As Boolean = False
    Public Property GroupByCode3() As Boolean
        Get
            GroupByCode3 = mGroupByCode3
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode3 = Value
        End Set
    End Property
    Private mGroupCode3Level As Integer = 0
    Public Property GroupCode3Level() As Integer
        Get
            GroupCode3Level = mGroupCode3Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode3Level = Value
        End Set
    End Property
    Private mGroupByCode4 As Boolean = False
    Public Property GroupByCode4() As Boolean
        Get
            GroupByCode4 = mGroupByCode4
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode4 = Value
        End Set
    End Property
    Private mGroupCode4Level As Integer = 0
    Public Property GroupCode4Level() As Integer
        Get
            GroupCode4Level = mGroupCode4Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode4Level = Value
        End Set
    End Property
    Private mGroupByCode5 As Boolean = False
    Public Property GroupByCode5() As Boolean
        Get
            GroupByCode5 = mGroupByCode5
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode5 = Value
        End Set
    End Property
    Private mGroupCode5Level As Integer = 0
    Public Property GroupCode5Level() As Integer
        Get
            GroupCode5Level = mGroupCode5Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode5Level = Value
        End Set
    End Property
    Private mGroupByCode6 As Boolean = False
    Public Property GroupByCode6() As Boolean
        Get
            GroupByCode6 = mGroupByCode6
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode6 = Value
        End Set
    End Property
    Private mGroupCode6Level As Integer = 0
    Public Property GroupCode6Level() As Integer
        Get
            GroupCode6Level = mGroupCode6Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode6Level = Value
        End Set
    End Property
    ''' <summary>
    ''' LoadSettings fills this from P6Code1Name. However, every activity record clears it, and
    ''' SaveActivityCode then writes the value id of that record's first code into it as text. After
    ''' an import it holds that id, or "" if the last record had no codes.
    ''' </summary>
    Private mCode1Name As String
    Public Property Code1Name() As String
        Get
            Code1Name = mCode1Name
        End Get
        Set(ByVal Value As String)
            mCode1Name = Value
        End Set
    End Property
    ''' <summary>
    ''' Receives the code type id of the activity's first code record, as text.
    ''' </summary>
    Private mCode1Value As String
    Public Property Code1Value() As String
        Get
            Code1Value = mCode1Value
        End Get
        Set(ByVal Value As String)
            mCode1Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Receives the value name of the activity's first code record, or "" when it has none.
    ''' </summary>
    Private mCode1Description As String
    Public Property Code1Description() As String
        Get
            Code1Description = mCode1Description
        End Get
        Set(ByVal Value As String)
            mCode1Description = Value
        End Set
    End Property
    Private mCode2Name As String
    Public Property Code2Name() As String
        Get
            Code2Name = mCode2Name
        End Get
        Set(ByVal Value As String)
            mCode2Name = Value
        End Set
    End Property
    Private mCode2Value As String
    Public Property Code2Value() As String
        Get
            Code2Value = mCode2Value
        End Get
        Set(ByVal Value As String)
            mCode2Value = Value
        End Set
    End Property
    Private mCode2Description As String
    Public Property Code2Description() As String
        Get
            Code2Description = mCode2Description
        End Get
        Set(ByVal Value As String)
            mCode2Description = Value
        End Set
    End Property
    Private mCode3Name As String
    Public Property Code3Name() As String
        Get
            Code3Name = mCode3Name
        End Get
        Set(ByVal Value As String)
            mCode3Name = Value
        End Set
    End Property
    Private mCode3Value As String
    Public Property Code3Value() As String
        Get
            Code3Value = mCode3Value
        End Get
        Set(ByVal Value As String)
            mCode3Value = Value
        End Set
    End Property
    Private mCode3Description As String
    Public Property Code3Description() As String
        Get
            Code3Description = mCode3Description
        End Get
        Set(ByVal Value As String)
            mCode3Description = Value
        End Set
    End Property
    Private mCode4Name As String
    Public Property Code4Name() As String
        Get
            Code4Name = mCode4Name
        End Get
        Set(ByVal Value As String)
            mCode4Name = Value
        End Set
    End Property
    Private mCode4Value As String
    Public Property Code4Value() As String
        Get
            Code4Value = mCode4Value
        End Get
        Set(ByVal Value As String)
            mCode4Value = Value
        End Set
    End Property
    Private mCode4Description As String
    Public Property Code4Description() As String
        Get
            Code4Description = mCode4Description
        End Get
        Set(ByVal Value As String)
            mCode4Description = Value
        End Set
    End Property
    Private mCode5Name As String
    Public Property Code5Name() As String
        Get
            Code5Name = mCode5Name
        End Get
        Set(ByVal Value As String)
            mCode5Name = Value
        End Set
    End Property
    Private mCode5Value As String
    Public Property Code5Value() As String
        Get
            Code5Value = mCode5Value
        End Get
        Set(ByVal Value As String)
            mCode5Value = Value
        End Set
    End Property
    Private mCode5Description As String
    Public Property Code5Description() As String
        Get
            Code5Description = mCode5Description
        End Get
        Set(ByVal Value As String)
            mCode5Description = Value
        End Set
    End Property
    Private mCode6Name As String
    Public Property Code6Name() As String
        Get
            Code6Name = mCode6Name
        End Get
        Set(ByVal Value As String)
            mCode6Name = Value
        End Set
    End Property
    Private mCode6Value As String
    Public Property Code6Value() As String
        Get
            Code6Value = mCode6Value
        End Get
        Set(ByVal Value As String)
            mCode6Value = Value
        End Set
    End Property
    Private mCode6Description As String
    Public Property Code6Description() As String
        Get
            Code6Description = mCode6Description
        End Get
        Set(ByVal Value As String)
            mCode6Description = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies one code record into slot pCodeNumber. The type id goes to CodeNValue, the value id
    ''' to CodeNName and the value name to CodeNDescription. Numbers outside 1 to 6 match no Case,
    ''' so the record is dropped. Example: slot 2 with type 12, value 345 and "Phase A" gives
    ''' Code2Value "12", Code2Name "345" and Code2Description "Phase A".
    ''' </summary>
    Private Sub SaveActivityCode(ByVal pCodeNumber As Integer, ByVal pTypeID As Integer, ByVal pValueID As Integer, ByVal pValueName As String)

        Select Case pCodeNumber
            Case 1
                mCode1Value = pTypeID.ToString
                mCode1Name = pValueID.ToString
                mCode1Description = pValueName
            Case 2
                mCode2Value = pTypeID.ToString
                mCode2Name = pValueID.ToString
                mCode2Description = pValueName
            Case 3
                mCode3Value = pTypeID.ToString
                mCode3Name = pValueID.ToString
                mCode3Description = pValueName
            Case 4
                mCode4Value = pTypeID.ToString
                mCode4Name = pValueID.ToString
                mCode4Description = pValueName
            Case 5
                mCode5Value = pTypeID.ToString
                mCode5Name = pValueID.ToString
                mCode5Description = pValueName
            Case 6
                mCode6Value = pTypeID.ToString
                mCode6Name = pValueID.ToString
                mCode6Description = pValueName
        End Select
    End Sub

    ''' <summary>
    ''' Filled by P6XmlProjectRec. It is 0 when the element is missing and keeps its old value when
    ''' ProjectIDName is empty.
    ''' </summary>
    Private mProjectID As Long
    Public Property ProjectID() As Long
        Get
            ProjectID = mProjectID
        End Get
        Set(ByVal Value As Long)
            mProjectID = Value
        End Set
    End Property
    ''' <summary>
    ''' Guid.Empty when the record has no GUID element or the element's text is empty.
    ''' </summary>
    Private mProjectGUID As Guid
    Public Property ProjectGUID() As Guid
        Get
            ProjectGUID = mProjectGUID
        End Get
        Set(ByVal Value As Guid)
            mProjectGUID = Value
        End Set
    End Property

    Private mProjectWbsID As String
    Public Property ProjectWbsID() As String
        Get
            ProjectWbsID = mProjectWbsID
        End Get
        Set(ByVal Value As String)
            mProjectWbsID = Value
        End Set
    End Property

    Private mProjectName As String
    Public Property ProjectName() As String
        Get
            ProjectName = mProjectName
        End Get
        Set(ByVal Value As String)
            mProjectName = Value
        End Set
    End Property
    ''' <summary>
    ''' The four project element names are not stored in settings. Each new instance starts with
    ''' these literals until a caller changes them.
    ''' </summary>
    Private mProjectIDName As String = "ObjectId"
    Public Property ProjectIDName() As String
        Get
            ProjectIDName = mProjectIDName
        End Get
        Set(ByVal Value As String)
            mProjectIDName = Value
        End Set
    End Property

    Private mProjectGUIDName As String = "GUID"
    Public Property ProjectGUIDName() As String
        Get
            ProjectGUIDName = mProjectGUIDName
        End Get
        Set(ByVal Value As String)
            mProjectGUIDName = Value
        End Set
    End Property

    Private mProjectWbsIDName As String = "Id"
    Public Property ProjectWbsIDName() As String
        Get
            ProjectWbsIDName = mProjectWbsIDName
        End Get
        Set(ByVal Value As String)
            mProjectWbsIDName = Value
        End Set
    End Property

    Private mProjectNameName As String = "Name"
    Public Property ProjectNameName() As String
        Get
            ProjectNameName = mProjectNameName
        End Get
        Set(ByVal Value As String)
            mProjectNameName = Value
        End Set
    End Property
    ''' <summary>
    ''' The last project and WBS elements assigned are kept here; the parsed values live in the
    ''' typed fields.
    ''' </summary>
    Private mP6XmlProjectRec As XElement
    Private mP6XmlWbsRec As XElement
    ''' <summary>
    ''' The WBS name defaults are overwritten by LoadSettings in the constructor, so each literal
    ''' only holds if that setting itself carries it.
    ''' </summary>
    Private mWbsNameName As String = "Name"
    Public Property WbsNameName() As String
        Get
            WbsNameName = mWbsNameName
        End Get
        Set(ByVal Value As String)
            mWbsNameName = Value
        End Set
    End Property
    Private mWbsIdName As String = "ObjectId"
    Public Property WbsIdName() As String
        Get
            WbsIdName = mWbsIdName
        End Get
        Set(ByVal Value As String)
            mWbsIdName = Value
        End Set
    End Property
    Private mWbsObsIdName As String = "OBSObjectId"
    Public Property WbsObsIdName() As String
        Get
            WbsObsIdName = mWbsObsIdName
        End Get
        Set(ByVal Value As String)
            mWbsObsIdName = Value
        End Set
    End Property

    Private mWbsParentIdName As String = "ParentObjectId"
    Public Property WbsParentIdName() As String
        Get
            WbsParentIdName = mWbsParentIdName
        End Get
        Set(ByVal Value As String)
            mWbsParentIdName = Value
        End Set
    End Property
    Private mWbsSequenceNumberName As String = "SequenceNumber"
    Public Property WbsSequenceNumberName() As String
        Get
            WbsSequenceNumberName = mWbsSequenceNumberName
        End Get
        Set(ByVal Value As String)
            mWbsSequenceNumberName = Value
        End Set
    End Property

    Private mWbsGuidName As String = "GUID"
    Public Property WbsGuidName() As String
        Get
            WbsGuidName = mWbsGuidName
        End Get
        Set(ByVal Value As String)
            mWbsGuidName = Value
        End Set
    End Property

    Private mWbsStatusName As String = "Status"
    Public Property WbsStatusName() As String
        Get
            WbsStatusName = mWbsStatusName
        End Get
        Set(ByVal Value As String)
            mWbsStatusName = Value
        End Set
    End Property
    Private mWbsName As String
    Public Property WbsName() As String
        Get
            WbsName = mWbsName
        End Get
        Set(ByVal Value As String)
            mWbsName = Value
        End Set
    End Property

    ''' <summary>
    ''' Read from activity records, not WBS records. It names the activity child element that holds
    ''' the WBS id, which goes to WbsActivityWbsId.
    ''' </summary>
    Private mWbsActivityWbsIdName As String
    Public Property WbsActivityWbsIdName() As String
        Get
            WbsActivityWbsIdName = mWbsActivityWbsIdName
        End Get
        Set(ByVal Value As String)
            mWbsActivityWbsIdName = Value
        End Set
    End Property
    ''' <summary>
    ''' WBS values from the last P6XmlWbsRec call; a field whose name is empty keeps the value from
    ''' the WBS record before.
    ''' </summary>
    Private mWbsId As Long
    Public Property WbsId() As Long
        Get
            WbsId = mWbsId
        End Get
        Set(ByVal Value As Long)
            mWbsId = Value
        End Set
    End Property
    Private mWbsObsId As Long
    Public Property WbsObsId() As Long
        Get
            WbsObsId = mWbsObsId
        End Get
        Set(ByVal Value As Long)
            mWbsObsId = Value
        End Set
    End Property
    ''' <summary>
    ''' 0 when the parent element is missing, so a WBS with no parent element looks the same as one
    ''' whose parent id is 0.
    ''' </summary>
    Private mWbsParentId As Long
    Public Property WbsParentId() As Long
        Get
            WbsParentId = mWbsParentId
        End Get
        Set(ByVal Value As Long)
            mWbsParentId = Value
        End Set
    End Property
    Private mWbsSequenceNumber As Integer
    Public Property WbsSequenceNumber() As Integer
        Get
            WbsSequenceNumber = mWbsSequenceNumber
        End Get
        Set(ByVal Value As Integer)
            mWbsSequenceNumber = Value
        End Set
    End Property
    Private mWbsGuid As Guid
    Public Property WbsGuid() As Guid
        Get
            WbsGuid = mWbsGuid
        End Get
        Set(ByVal Value As Guid)
            mWbsGuid = Value
        End Set
    End Property
    ''' <summary>
    ''' Stays 0 unless the status text is numeric; text such as "Active" gives 0.
    ''' </summary>
    Private mWbsStatus As Integer
    Public Property WbsStatus() As Integer
        Get
            WbsStatus = mWbsStatus
        End Get
        Set(ByVal Value As Integer)
            mWbsStatus = Value
        End Set
    End Property
    ''' <summary>
    ''' Set per activity, not per WBS. It is 0 when the element is missing or empty, or when parsing
    ''' stopped before the WBS step.
    ''' </summary>
    Private mWbsActivityWbsId As Long
    Public Property WbsActivityWbsId() As Long
        Get
            WbsActivityWbsId = mWbsActivityWbsId
        End Get
        Set(ByVal Value As Long)
            mWbsActivityWbsId = Value
        End Set
    End Property

    ''' <summary>
    ''' The activity element passed in last; it is set before any field is cleared or parsed.
    ''' </summary>
    Private mP6XmlRec As XElement

    ''' <summary>
    ''' Parses the Project record into ProjectID, ProjectGUID, ProjectWbsID and ProjectName, using
    ''' the four project field names. A missing element gives 0, an empty GUID or "". A value that
    ''' does not convert shows the import message, and the fields after it keep their old values.
    ''' </summary>
    Public WriteOnly Property P6XmlProjectRec() As XElement
        Set(ByVal Value As XElement)
            Dim xs As XElement
            Try
                ' Stored before parsing, so the element is kept even when a later conversion
                ' fails.
                mP6XmlProjectRec = Value
                ' An empty name skips the field, so the value from the previous project record
                ' stays.
                If mProjectIDName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v2ns + mProjectIDName)
                    If Not xs Is Nothing Then
                        ' Implicit conversion from text. Empty or non-numeric text throws here,
                        ' and the Catch then leaves the GUID, WBS ID and name as they were.
                        mProjectID = xs.Value
                    Else
                        mProjectID = 0
                    End If
                End If
                If mProjectGUIDName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v2ns + mProjectGUIDName)
                    ' P6 writes the GUID in braces, which the Guid constructor accepts.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then
                        ' Malformed GUID text throws FormatException, so ProjectWbsID and
                        ' ProjectName are not updated for this record.
                        mProjectGUID = New Guid(xs.Value)
                    Else
                        mProjectGUID = Guid.Empty
                    End If
                End If
                If mProjectWbsIDName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v2ns + mProjectWbsIDName)
                    If Not xs Is Nothing Then
                        mProjectWbsID = xs.Value
                    Else
                        mProjectWbsID = ""
                    End If
                End If
                If mProjectNameName <> "" Then
                    xs = mP6XmlProjectRec.Element(P6v2ns + mProjectNameName)
                    If Not xs Is Nothing Then
                        mProjectName = xs.Value
                    Else
                        mProjectName = ""
                    End If
                End If
            Catch ex As Exception
                ' The message is informational and the exception is not rethrown, so the caller
                ' goes on with a partly updated project.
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
                ' Fields are parsed in the order ID, name, parent, OBS, sequence, GUID, status. A
                ' failed conversion leaves the fields before it new and the fields after it from
                ' the previous WBS record.
                mP6XmlWbsRec = Value
                If mWbsIdName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsIdName)
                    If Not xs Is Nothing Then
                        ' An element with text "1234" gives 1234. An element present with empty
                        ' text throws, because only the element's presence is checked, not its
                        ' text.
                        mWbsId = xs.Value
                    Else
                        mWbsId = 0
                    End If
                End If
                If mWbsNameName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsNameName)
                    If Not xs Is Nothing Then
                        mWbsName = xs.Value
                    Else
                        mWbsName = ""
                    End If
                End If
                If mWbsParentIdName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsParentIdName)
                    If Not xs Is Nothing Then
                        mWbsParentId = xs.Value
                    Else
                        mWbsParentId = 0
                    End If
                End If
                If mWbsObsIdName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsObsIdName)
                    If Not xs Is Nothing Then
                        mWbsObsId = xs.Value
                    Else
                        mWbsObsId = 0
                    End If
                End If
                If mWbsSequenceNumberName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsSequenceNumberName)
                    If Not xs Is Nothing Then
                        mWbsSequenceNumber = xs.Value
                    Else
                        mWbsSequenceNumber = 0
                    End If
                End If
                If mWbsGuidName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsGuidName)
                    ' The empty-text check matters here: New Guid("") would throw, whereas empty
                    ' text gives Guid.Empty.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then
                        mWbsGuid = New Guid(xs.Value)
                    Else
                        mWbsGuid = Guid.Empty
                    End If
                End If
                If mWbsStatusName <> "" Then
                    xs = mP6XmlWbsRec.Element(P6v2ns + mWbsStatusName)
                    ' Text "2" gives 2. An element that is missing or has non-numeric text gives
                    ' 0, so a failed status never throws.
                    If Not xs Is Nothing AndAlso IsNumeric(xs.Value) Then
                        mWbsStatus = xs.Value
                    Else
                        mWbsStatus = 0
                    End If
                End If
            Catch ex As Exception
                ' Not rethrown; the caller cannot tell a failed WBS record from a complete one
                ' except by its values.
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
            mP6XmlRec = Value
            ' All values are cleared before the Try, so nothing from the previous activity carries
            ' over, even when parsing stops early.
            mP6ActivityID = ""
            mP6ActivityUID = 0
            ' A new random GUID is the default. It is replaced only by a non-empty GUID element
            ' that converts, so the same record parsed twice without one gets two different GUIDs.
            mP6ActivityGUID = Guid.NewGuid
            mP6ActivityDescription = ""
            mP6DurationType = 0
            mPlannedDuration = 0
            mRemainingDuration = 0
            ' Date.MaxValue for start and Date.MinValue for finish mean no date. They also remain
            ' when parsing fails before the date step.
            mStart = Date.MaxValue
            mFinish = Date.MinValue
            ' Both flags are cleared here and set again by the date readers, so a failed record
            ' never keeps the previous activity's actual-date flags.
            mStartIsActualDate = False
            mFinishIsActualDate = False
            mP6ActivityCalendarId = 0
            mWbsActivityWbsId = 0
            ' All six code slots are cleared, so a record with fewer code records than the
            ' previous one leaves its unused slots "".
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
            Try
                If mActivityIDName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mActivityIDName)
                    ' The text is kept exactly as read, spaces included. A missing element leaves
                    ' "".
                    If Not xs Is Nothing Then mP6ActivityID = xs.Value
                End If
                If mUseActivityIDSubFields Then
                    ' The ID is passed even when it is "". A sub-field set to Nothing throws
                    ' NullReferenceException here and ends the record in the Catch.
                    mActivitySubField1.P6ActivityID = mP6ActivityID
                    mActivitySubField2.P6ActivityID = mP6ActivityID
                    mActivitySubField3.P6ActivityID = mP6ActivityID
                    mActivitySubField4.P6ActivityID = mP6ActivityID
                End If
                If mP6ActivityUidName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mP6ActivityUidName)
                    ' Non-numeric text throws during the implicit conversion to Long, so the
                    ' record stops before its GUID and dates.
                    If Not xs Is Nothing Then mP6ActivityUID = xs.Value
                End If
                If mP6ActivityGUIDName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mP6ActivityGUIDName)
                    ' If the conversion fails, the random GUID set above stays, and parsing stops
                    ' at this point.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mP6ActivityGUID = New Guid(xs.Value)
                End If
                If mActivityDescriptionName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mActivityDescriptionName)
                    If Not xs Is Nothing Then mP6ActivityDescription = xs.Value
                End If
                ' P6 names the duration type in words, such as "Fixed Duration and Units"; only a
                ' number is kept.
                If mP6DurationTypeName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mP6DurationTypeName)
                    If Not xs Is Nothing AndAlso IsNumeric(xs.Value) Then mP6DurationType = xs.Value
                End If
                ' Durations are stored as read, in the map's P6ActivityDurationUnits.
                If mPlannedDurationName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mPlannedDurationName)
                    ' The empty-text check avoids converting "" to Single, which would throw. An
                    ' empty element therefore leaves 0.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mPlannedDuration = xs.Value
                End If
                If mRemainingDurationName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mRemainingDurationName)
                    ' Same guard as the planned duration; non-numeric text that is not empty still
                    ' throws.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mRemainingDuration = xs.Value
                End If
                ' Both readers also set StartIsActualDate and FinishIsActualDate.
                mStart = P6XmlStartDate(mP6XmlRec)
                mFinish = P6XmlFinishDate(mP6XmlRec)
                If mP6ActivityCalendarIdName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mP6ActivityCalendarIdName)
                    ' Non-numeric calendar text throws and ends the record before the WBS id and
                    ' codes.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mP6ActivityCalendarId = xs.Value
                End If
                If mWbsActivityWbsIdName <> "" Then
                    xs = mP6XmlRec.Element(P6v2ns + mWbsActivityWbsIdName)
                    ' The activity's WBS id: a missing or empty element leaves 0, and non-numeric
                    ' text throws.
                    If Not xs Is Nothing AndAlso xs.Value <> "" Then mWbsActivityWbsId = xs.Value
                End If
                If mP6ActivityCodeRecordName <> "" Then
                    Dim iCodeNumber As Integer = 0
                    ' Direct child elements with this name are visited in document order, which
                    ' fixes the slot numbers.
                    For Each xCode As XElement In mP6XmlRec.Elements(P6v2ns + mP6ActivityCodeRecordName)
                        ' Slot numbers follow position. With 8 code records, slots 1 to 6 are
                        ' filled and records 7 and 8 reach SaveActivityCode with numbers it
                        ' ignores.
                        iCodeNumber += 1
                        ' Reset for each code record, so a child element missing from one record
                        ' does not take the previous record's value.
                        mP6ActivityCodeTypeId = 0
                        mP6ActivityCodeValueId = 0
                        mP6ActivityCodeValueName = ""
                        xs = xCode.Element(P6v2ns + mP6ActivityCodeTypeIdName)
                        If Not xs Is Nothing Then mP6ActivityCodeTypeId = xs.Value
                        xs = xCode.Element(P6v2ns + mP6ActivityCodeValueIdName)
                        If Not xs Is Nothing Then mP6ActivityCodeValueId = xs.Value
                        xs = xCode.Element(P6v2ns + mP6ActivityCodeValueNameName)
                        If Not xs Is Nothing Then mP6ActivityCodeValueName = xs.Value
                        ' Called once per record, so slot N holds the Nth code record of this
                        ' activity.
                        SaveActivityCode(iCodeNumber, mP6ActivityCodeTypeId, mP6ActivityCodeValueId, mP6ActivityCodeValueName)
                    Next
                End If
            Catch ex As Exception
                ' Not rethrown. The caller sees the values cleared above plus those parsed before
                ' the failure.
                MsgBox("P6 Activity Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Only assigns My.Settings values and does not call My.Settings.Save, so writing them to
    ''' storage happens elsewhere.
    ''' </summary>
    Public Sub SaveSettings()

        My.Settings.P6UseCustomBandGroups = mUseCustomBandGroups
        My.Settings.P6UseWbsForActivityBands = mUseWbsForActivityBands
        My.Settings.P6WbsIdName = mWbsIdName
        My.Settings.P6WbsNameName = mWbsNameName
        My.Settings.P6WbsGuidName = mWbsGuidName
        My.Settings.P6WbsObsIdName = mWbsObsIdName
        My.Settings.P6WbsParentIdName = mWbsParentIdName
        My.Settings.P6WbsSequenceNumberName = mWbsSequenceNumberName
        My.Settings.P6WbsStatusName = mWbsStatusName
        ' Element name for the activity's WBS id, read from activity records.
        My.Settings.P6WbsActivityWbsIdName = mWbsActivityWbsIdName


        My.Settings.P6ActivityRecordName = mP6ActivityRecordName
        My.Settings.P6ActivitiesLastXmlFileName = mP6ActivitiesLastXMLFileName
        My.Settings.P6ActivitiesLastXMLFileLocation = mP6ActivitiesLastXMLFileLocation
        My.Settings.P6ActivityIDName = mActivityIDName
        My.Settings.P6ActivityUidName = mP6ActivityUidName
        My.Settings.P6ActivityDescriptionName = mActivityDescriptionName
        My.Settings.P6ActivityGuidName = mP6ActivityGUIDName
        My.Settings.P6ActivityDurationTypeName = mP6DurationTypeName
        My.Settings.P6PlannedDurationName = mPlannedDurationName
        My.Settings.P6RemainingDurationName = mRemainingDurationName
        ' The duration unit enum is stored as it stands; durations themselves are never converted
        ' in this class.
        My.Settings.P6ActivityDurationUnits = mP6ActivityDurationUnits
        My.Settings.P6PlannedStartName = mPlannedStartName
        My.Settings.P6ActualStartName = mActualStartName
        My.Settings.P6PlannedFinishName = mPlannedFinishName
        My.Settings.P6ActualFinishName = mActualFinishName
        My.Settings.P6ActivityCalendarIDName = mP6ActivityCalendarIdName

        My.Settings.P6ActivityCodeRecordName = mP6ActivityCodeRecordName
        My.Settings.P6ActivityCodeTypeIDName = mP6ActivityCodeTypeIdName
        My.Settings.P6ActivityCodeValueIdName = mP6ActivityCodeValueIdName
        My.Settings.P6ActivityCodeValueName = mP6ActivityCodeValueNameName
        ' At save time these hold what the last parsed activity left: the value id of its Nth code
        ' record, or "".
        My.Settings.P6Code1Name = mCode1Name
        My.Settings.P6Code2Name = mCode2Name
        My.Settings.P6Code3Name = mCode3Name
        My.Settings.P6Code4Name = mCode4Name
        My.Settings.P6Code5Name = mCode5Name
        My.Settings.P6Code6Name = mCode6Name

        My.Settings.P6GroupLevel1 = mGroupLevel1
        My.Settings.P6GroupLevel2 = mGroupLevel2
        My.Settings.P6GroupLevel3 = mGroupLevel3
        My.Settings.P6GroupLevel4 = mGroupLevel4
        My.Settings.P6GroupLevel5 = mGroupLevel5
        My.Settings.P6GroupLevel6 = mGroupLevel6
        ' One setting holds both the flag and the count. For example, True with 3 saves 3, False
        ' with 3 saves 0, and True with 0 also saves 0, which LoadSettings reads back as off.
        If mGroupByDescription Then
            My.Settings.P6UseDescriptionFieldNCharactersForGrouping = mGroupDescriptionCharacters
        Else
            My.Settings.P6UseDescriptionFieldNCharactersForGrouping = 0
        End If

        ' Stored as the enum value, which LoadSettings assigns back directly.
        My.Settings.P6ActivityIDFromField = mActivityIDFromField

        My.Settings.P6ActivityIDUseSubFields = mUseActivityIDSubFields
        My.Settings.P6GroupByActivityIDSubFields1 = mGroupByActivityIDSubFields1
        My.Settings.P6GroupByActivityIDSubFields2 = mGroupByActivityIDSubFields2
        My.Settings.P6GroupByActivityIDSubFields3 = mGroupByActivityIDSubFields3
        My.Settings.P6GroupByActivityIDSubFields4 = mGroupByActivityIDSubFields4
        ' Needs all four sub-field objects. A sub-field set to Nothing throws
        ' NullReferenceException here, and this method has no Catch.
        My.Settings.P6ActivityIDSubField1StartPos = mActivitySubField1.StartPos
        My.Settings.P6ActivityIDSubField1EndPos = mActivitySubField1.EndPos
        My.Settings.P6ActivityIDSubField1GroupLevel = mActivitySubField1.Level
        My.Settings.P6ActivityIDSubField2StartPos = mActivitySubField2.StartPos
        My.Settings.P6ActivityIDSubField2EndPos = mActivitySubField2.EndPos
        My.Settings.P6ActivityIDSubField2GroupLevel = mActivitySubField2.Level
        My.Settings.P6ActivityIDSubField3StartPos = mActivitySubField3.StartPos
        My.Settings.P6ActivityIDSubField3EndPos = mActivitySubField3.EndPos
        My.Settings.P6ActivityIDSubField3GroupLevel = mActivitySubField3.Level
        My.Settings.P6ActivityIDSubField4StartPos = mActivitySubField4.StartPos
        My.Settings.P6ActivityIDSubField4EndPos = mActivitySubField4.EndPos
        My.Settings.P6ActivityIDSubField4GroupLevel = mActivitySubField4.Level

        My.Settings.P6SuccessorsXMLDataLocation = mP6SuccessorsXMLDataLocation
        My.Settings.P6SuccessorIncludeRelationships = mP6SuccessorIncludeRelationships
        My.Settings.P6SuccessorsLastXmlFileName = mP6SuccessorsLastXMLFileName
        My.Settings.P6SuccessorsLastXMLFileLocation = mP6SuccessorsLastXMLFileLocation
        My.Settings.P6SuccessorActivityIDName = mP6SuccessorActivityIDName
        My.Settings.P6SuccessorPredecessorActivityIDName = mP6SuccessorPredecessorsActivityIDName
        ' Lag units go to P6RelationLagUnits, which LoadSettings reads back into
        ' P6SuccessorRelationLagUnits.
        My.Settings.P6RelationLagUnits = mP6SuccessorRelationLagUnits
        My.Settings.P6SuccessorRecordName = mP6SuccessorRecordName
        My.Settings.P6SuccessorRelationLagDaysName = mP6SuccessorRelationLagDaysName
        My.Settings.P6SuccessorRelationTypeName = mP6SuccessorRelationTypeName
        ' These four codes are all that DalreliaLinkType uses to turn export relationship codes
        ' into relation types, so they need to be stored together.
        My.Settings.P6RelationTypeFS = mP6RelationTypeFS
        My.Settings.P6RelationTypeFF = mP6RelationTypeFF
        My.Settings.P6RelationTypeSS = mP6RelationTypeSS
        My.Settings.P6RelationTypeSF = mP6RelationTypeSF

        ' Names and options for the activity code export, stored only; no method in this class
        ' reads them.
        My.Settings.P6CodesXMLDataLocation = mP6CodesXMLDataLocation
        My.Settings.P6CodeIncludeActivityCodes = mP6CodeIncludeActivityCodes
        My.Settings.P6CodesLastXmlFileName = mP6CodesLastXMLFileName
        My.Settings.P6CodesLastXmlFileLocation = mP6CodesLastXMLFileLocation
        My.Settings.P6CodeActivityCodeTypeIDName = mP6CodeActivityTypeIDName
        My.Settings.P6CodeActivityCodeDescriptionName = mP6CodeActivityCodeDescriptionName
        My.Settings.P6CodeActivityCodeIDName = mP6CodeActivityCodeIDName
        My.Settings.P6CodeActivityCodeValueName = mP6CodeActivityCodeValueName
        My.Settings.P6CodeRecordName = mP6CodeActivityCodeRecordName

        ' Calendar export element names and options are only carried between settings and
        ' properties here.
        My.Settings.P6CalendarsXMLDataLocation = mP6CalendarsXMLDataLocation
        My.Settings.P6CalendarHolidayDateName = mP6CalendarHolidayDateName
        My.Settings.P6CalendarHolidayDescriptionName = mP6CalendarHolidayName
        My.Settings.P6CalendarHolidayWorkTimeRecordName = mP6CalendarHolidayWorkTimeName
        My.Settings.P6CalendarIsDefaultFlagName = mP6CalendarIsDefaultFlagName
        My.Settings.P6CalendarIdName = mP6CalendarIdName
        My.Settings.P6CalendarDescriptionName = mP6CalendarDescriptionName
        My.Settings.P6CalendarHolidayRecordName = mP6CalendarHolidayRecordName
        My.Settings.P6CalendarRecordName = mP6CalendarRecordName
        My.Settings.P6CalendarWorkHoursRecordName = mP6CalendarWorkHoursRecordName
        My.Settings.P6CalendarWorkWeekRecordName = mP6CalendarWorkWeekRecordName
        My.Settings.P6CalendarWorkHoursDayOfWeekName = mP6CalendarWorkHoursDayOfWeekName
        My.Settings.P6CalendarWorkHoursWorkTimeRecordName = mP6CalendarWorkTimeRecordName
        My.Settings.P6CalendarWorkTimeFinishName = mP6CalendarWorkTimeFinishName
        My.Settings.P6CalendarWorkTimeStartName = mP6CalendarWorkTimeStartName
        My.Settings.P6CalendarsLastXmlFileLocation = mP6CalendarsLastXMLFileLocation
        My.Settings.P6CalendarsLastXmlFileName = mP6CalendarsLastXMLFileName
        My.Settings.P6CalendarsInclude = mP6CalendarsInclude

    End Sub
    ''' <summary>
    ''' Called from New and able to run again to discard unsaved changes. It reads back what
    ''' SaveSettings writes. Fields that settings do not cover, such as the project names, code
    ''' grouping levels and GroupDescriptionLevel, keep their current values.
    ''' </summary>
    Public Sub LoadSettings()

        mUseCustomBandGroups = My.Settings.P6UseCustomBandGroups
        mUseWbsForActivityBands = My.Settings.P6UseWbsForActivityBands

        mWbsIdName = My.Settings.P6WbsIdName
        mWbsNameName = My.Settings.P6WbsNameName
        mWbsGuidName = My.Settings.P6WbsGuidName
        mWbsParentIdName = My.Settings.P6WbsParentIdName
        mWbsObsIdName = My.Settings.P6WbsObsIdName
        mWbsSequenceNumberName = My.Settings.P6WbsSequenceNumberName
        mWbsStatusName = My.Settings.P6WbsStatusName
        ' Overwrites the Wbs name initializers, including WbsActivityWbsIdName, which has no
        ' initializer.
        mWbsActivityWbsIdName = My.Settings.P6WbsActivityWbsIdName


        mP6ActivityRecordName = My.Settings.P6ActivityRecordName
        mP6ActivitiesLastXMLFileName = My.Settings.P6ActivitiesLastXmlFileName
        mP6ActivitiesLastXMLFileLocation = My.Settings.P6ActivitiesLastXMLFileLocation
        mActivityIDName = My.Settings.P6ActivityIDName
        mP6ActivityUidName = My.Settings.P6ActivityUidName
        mActivityDescriptionName = My.Settings.P6ActivityDescriptionName
        mP6ActivityGUIDName = My.Settings.P6ActivityGuidName
        mP6DurationTypeName = My.Settings.P6ActivityDurationTypeName
        mPlannedDurationName = My.Settings.P6PlannedDurationName
        mRemainingDurationName = My.Settings.P6RemainingDurationName
        mP6ActivityDurationUnits = My.Settings.P6ActivityDurationUnits
        mPlannedStartName = My.Settings.P6PlannedStartName
        mActualStartName = My.Settings.P6ActualStartName
        mPlannedFinishName = My.Settings.P6PlannedFinishName
        mActualFinishName = My.Settings.P6ActualFinishName
        mP6ActivityCalendarIdName = My.Settings.P6ActivityCalendarIDName

        mP6ActivityCodeRecordName = My.Settings.P6ActivityCodeRecordName
        mP6ActivityCodeTypeIdName = My.Settings.P6ActivityCodeTypeIDName
        mP6ActivityCodeValueIdName = My.Settings.P6ActivityCodeValueIdName
        mP6ActivityCodeValueNameName = My.Settings.P6ActivityCodeValueName
        ' Code names from settings hold only until the first activity record, which clears them.
        mCode1Name = My.Settings.P6Code1Name
        mCode2Name = My.Settings.P6Code2Name
        mCode3Name = My.Settings.P6Code3Name
        mCode4Name = My.Settings.P6Code4Name
        mCode5Name = My.Settings.P6Code5Name
        mCode6Name = My.Settings.P6Code6Name

        mGroupLevel1 = My.Settings.P6GroupLevel1
        mGroupLevel2 = My.Settings.P6GroupLevel2
        mGroupLevel3 = My.Settings.P6GroupLevel3
        mGroupLevel4 = My.Settings.P6GroupLevel4
        mGroupLevel5 = My.Settings.P6GroupLevel5
        mGroupLevel6 = My.Settings.P6GroupLevel6

        ' A stored count of 3 gives GroupByDescription True and 3 characters. A stored 0 or a
        ' negative value gives False and 0.
        If My.Settings.P6UseDescriptionFieldNCharactersForGrouping > 0 Then
            mGroupByDescription = True
            mGroupDescriptionCharacters = My.Settings.P6UseDescriptionFieldNCharactersForGrouping
        Else
            mGroupByDescription = False
            mGroupDescriptionCharacters = 0
        End If

        mUseActivityIDSubFields = My.Settings.P6ActivityIDUseSubFields
        mGroupByActivityIDSubFields1 = My.Settings.P6GroupByActivityIDSubFields1
        mGroupByActivityIDSubFields2 = My.Settings.P6GroupByActivityIDSubFields2
        mGroupByActivityIDSubFields3 = My.Settings.P6GroupByActivityIDSubFields3
        mGroupByActivityIDSubFields4 = My.Settings.P6GroupByActivityIDSubFields4

        ' Read before the sub-fields are rebuilt, but DalreliaActivityID uses the sub-fields only
        ' when it is read, so this order does not matter.
        mActivityIDFromField = My.Settings.P6ActivityIDFromField

        ' New objects on every call. They hold no activity ID until the next P6XmlActivityRec call
        ' with UseActivityIDSubFields set.
        mActivitySubField1 = New cP6ActivityIDSubField
        mActivitySubField2 = New cP6ActivityIDSubField
        mActivitySubField3 = New cP6ActivityIDSubField
        mActivitySubField4 = New cP6ActivityIDSubField
        mActivitySubField1.StartPos = My.Settings.P6ActivityIDSubField1StartPos
        mActivitySubField1.EndPos = My.Settings.P6ActivityIDSubField1EndPos
        mActivitySubField1.Level = My.Settings.P6ActivityIDSubField1GroupLevel
        mActivitySubField2.StartPos = My.Settings.P6ActivityIDSubField2StartPos
        mActivitySubField2.EndPos = My.Settings.P6ActivityIDSubField2EndPos
        mActivitySubField2.Level = My.Settings.P6ActivityIDSubField2GroupLevel
        mActivitySubField3.StartPos = My.Settings.P6ActivityIDSubField3StartPos
        mActivitySubField3.EndPos = My.Settings.P6ActivityIDSubField3EndPos
        mActivitySubField3.Level = My.Settings.P6ActivityIDSubField3GroupLevel
        mActivitySubField4.StartPos = My.Settings.P6ActivityIDSubField4StartPos
        mActivitySubField4.EndPos = My.Settings.P6ActivityIDSubField4EndPos
        mActivitySubField4.Level = My.Settings.P6ActivityIDSubField4GroupLevel

        ' Successor export options and element names; DalreliaLinkType is the only method here
        ' that uses any of them.
        mP6SuccessorsXMLDataLocation = My.Settings.P6SuccessorsXMLDataLocation
        mP6SuccessorIncludeRelationships = My.Settings.P6SuccessorIncludeRelationships
        mP6SuccessorsLastXMLFileName = My.Settings.P6SuccessorsLastXmlFileName
        mP6SuccessorsLastXMLFileLocation = My.Settings.P6SuccessorsLastXMLFileLocation
        mP6SuccessorActivityIDName = My.Settings.P6SuccessorActivityIDName
        mP6SuccessorPredecessorsActivityIDName = My.Settings.P6SuccessorPredecessorActivityIDName
        mP6SuccessorRecordName = My.Settings.P6SuccessorRecordName
        mP6SuccessorRelationLagDaysName = My.Settings.P6SuccessorRelationLagDaysName
        mP6SuccessorRelationTypeName = My.Settings.P6SuccessorRelationTypeName
        ' Loads the four relationship codes that DalreliaLinkType compares against. After a reload
        ' the new values apply to every following conversion.
        mP6SuccessorRelationLagUnits = My.Settings.P6RelationLagUnits
        mP6RelationTypeFS = My.Settings.P6RelationTypeFS
        mP6RelationTypeFF = My.Settings.P6RelationTypeFF
        mP6RelationTypeSS = My.Settings.P6RelationTypeSS
        mP6RelationTypeSF = My.Settings.P6RelationTypeSF

        ' The code export names are loaded into their P6Code* fields.
        mP6CodesXMLDataLocation = My.Settings.P6CodesXMLDataLocation
        mP6CodeIncludeActivityCodes = My.Settings.P6CodeIncludeActivityCodes
        mP6CodesLastXMLFileName = My.Settings.P6CodesLastXmlFileName
        mP6CodesLastXMLFileLocation = My.Settings.P6CodesLastXmlFileLocation
        mP6CodeActivityCodeDescriptionName = My.Settings.P6CodeActivityCodeDescriptionName
        mP6CodeActivityCodeIDName = My.Settings.P6CodeActivityCodeIDName
        mP6CodeActivityCodeValueName = My.Settings.P6CodeActivityCodeValueName
        mP6CodeActivityTypeIDName = My.Settings.P6CodeActivityCodeTypeIDName
        mP6CodeActivityCodeRecordName = My.Settings.P6CodeRecordName

        ' The calendar export names are loaded into their P6Calendar* fields, matching
        ' SaveSettings key for key.
        mP6CalendarsXMLDataLocation = My.Settings.P6CalendarsXMLDataLocation
        mP6CalendarRecordName = My.Settings.P6CalendarRecordName
        mP6CalendarIsDefaultFlagName = My.Settings.P6CalendarIsDefaultFlagName
        mP6CalendarIdName = My.Settings.P6CalendarIdName
        mP6CalendarDescriptionName = My.Settings.P6CalendarDescriptionName
        mP6CalendarWorkWeekRecordName = My.Settings.P6CalendarWorkWeekRecordName
        mP6CalendarWorkHoursRecordName = My.Settings.P6CalendarWorkHoursRecordName
        mP6CalendarWorkHoursDayOfWeekName = My.Settings.P6CalendarWorkHoursDayOfWeekName
        mP6CalendarWorkTimeRecordName = My.Settings.P6CalendarWorkHoursWorkTimeRecordName
        mP6CalendarWorkTimeStartName = My.Settings.P6CalendarWorkTimeStartName
        mP6CalendarWorkTimeFinishName = My.Settings.P6CalendarWorkTimeFinishName
        mP6CalendarHolidayRecordName = My.Settings.P6CalendarHolidayRecordName
        mP6CalendarHolidayDateName = My.Settings.P6CalendarHolidayDateName
        mP6CalendarHolidayName = My.Settings.P6CalendarHolidayDescriptionName
        mP6CalendarHolidayWorkTimeName = My.Settings.P6CalendarHolidayWorkTimeRecordName
        mP6CalendarsLastXMLFileLocation = My.Settings.P6CalendarsLastXmlFileLocation
        mP6CalendarsLastXMLFileName = My.Settings.P6CalendarsLastXmlFileName
        mP6CalendarsInclude = My.Settings.P6CalendarsInclude
    End Sub

    ''' <summary>
    ''' Persisted under P6CalendarsInclude; this class only stores it.
    ''' </summary>
    Private mP6CalendarsInclude As Boolean
    Public Property P6CalendarsInclude() As Boolean
        Get
            P6CalendarsInclude = mP6CalendarsInclude
        End Get
        Set(ByVal Value As Boolean)
            mP6CalendarsInclude = Value
        End Set
    End Property

    ''' <summary>
    ''' Name of the activity record elements. This class only stores it; the caller chooses the
    ''' element passed to P6XmlActivityRec.
    ''' </summary>
    Private mP6ActivityRecordName As String
    Public Property P6ActivityRecordName() As String
        Get
            P6ActivityRecordName = mP6ActivityRecordName
        End Get
        Set(ByVal Value As String)
            mP6ActivityRecordName = Value
        End Set
    End Property
    Private mP6ActivityID As String
    ''' <summary>
    ''' Read-only; set only by P6XmlActivityRec, and "" when the record has no ID element.
    ''' </summary>
    Public ReadOnly Property P6ActivityID() As String
        Get
            P6ActivityID = mP6ActivityID
        End Get
    End Property
    ''' <summary>
    ''' 0 when the UID element is missing or UidName is empty.
    ''' </summary>
    Private mP6ActivityUID As Long
    Public Property P6ActivityUID() As Long
        Get
            P6ActivityUID = mP6ActivityUID
        End Get
        Set(ByVal Value As Long)
            mP6ActivityUID = Value
        End Set
    End Property
    ''' <summary>
    ''' From the record when present, otherwise the new GUID made for this activity.
    ''' </summary>
    Private mP6ActivityGUID As Guid
    Public Property P6ActivityGUID() As Guid
        Get
            P6ActivityGUID = mP6ActivityGUID
        End Get
        Set(ByVal Value As Guid)
            mP6ActivityGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' 0 unless the duration type element holds numeric text.
    ''' </summary>
    Private mP6DurationType As Integer
    Public Property P6DurationType As Integer
        Get
            P6DurationType = mP6DurationType
        End Get
        Set(ByVal value As Integer)
            mP6DurationType = value
        End Set
    End Property
    Private mP6DurationTypeName As String
    Public Property P6DurationTypeName As String
        Get
            P6DurationTypeName = mP6DurationTypeName
        End Get
        Set(ByVal value As String)
            mP6DurationTypeName = value
        End Set
    End Property
    ''' <summary>
    ''' Persisted under P6ActivityDurationUnits. PlannedDuration and RemainingDuration are kept in
    ''' this unit without conversion.
    ''' </summary>
    Private mP6ActivityDurationUnits As eActivityDurationUnits
    Public Property P6ActivityDurationUnits As eActivityDurationUnits
        Get
            P6ActivityDurationUnits = mP6ActivityDurationUnits
        End Get
        Set(ByVal Value As eActivityDurationUnits)
            mP6ActivityDurationUnits = Value
        End Set
    End Property

    ''' <summary>
    ''' When this is empty, every activity keeps its newly made GUID.
    ''' </summary>
    Private mP6ActivityGUIDName As String
    Public Property P6ActivityGUIDName() As String
        Get
            P6ActivityGUIDName = mP6ActivityGUIDName
        End Get
        Set(ByVal Value As String)
            mP6ActivityGUIDName = Value
        End Set
    End Property

    Private mP6ActivityUidName As String
    Public Property P6ActivityUidName() As String
        Get
            P6ActivityUidName = mP6ActivityUidName
        End Get
        Set(ByVal Value As String)
            mP6ActivityUidName = Value
        End Set
    End Property

    Private mStart As Date
    ''' <summary>
    ''' After parsing, Date.MaxValue means the record gave no usable start date.
    ''' </summary>
    Public Property Start() As Date
        Get
            Start = mStart
        End Get
        Set(ByVal Value As Date)
            mStart = Value
        End Set
    End Property
    Private mFinish As Date
    ''' <summary>
    ''' After parsing, Date.MinValue means the record gave no usable finish date.
    ''' </summary>
    Public Property Finish() As Date
        Get
            Finish = mFinish
        End Get
        Set(ByVal Value As Date)
            mFinish = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the actual start when the actual-start element has usable text, otherwise the
    ''' planned start, otherwise Date.MaxValue. Text is tried as a date, then as a number of OLE
    ''' Automation days, then as the part before its first space. Only a date taken from the actual
    ''' element sets StartIsActualDate. Non-empty actual text that fails all three forms returns
    ''' Date.MaxValue without trying the planned element.
    ''' </summary>
    Public Function P6XmlStartDate(ByVal pXMLRec As XElement) As Date
        Dim P6StartValue As String = ""

        Try
            ' The flag is cleared first, so it never keeps the value from the previous record.
            mStartIsActualDate = False
            If mActualStartName <> "" Then
                Dim datex As XElement = pXMLRec.Element(P6v2ns + mActualStartName)
                If datex IsNot Nothing Then
                    P6StartValue = datex.Value
                    If P6StartValue <> "" Then
                        ' IsDate and the implicit conversion after it both parse with the current
                        ' culture, so the same text can give different dates on machines with
                        ' different regional settings.
                        If IsDate(P6StartValue) Then
                            P6XmlStartDate = P6StartValue
                            mStartIsActualDate = True
                        ElseIf IsNumeric(P6StartValue) Then
                            Dim value As Double = P6StartValue
                            P6XmlStartDate = DateTime.FromOADate(value)
                            mStartIsActualDate = True
                        Else
                            P6StartValue = Trim(P6StartValue)
                            ' InStr is 1-based. For "abc def" it returns 4, and Left keeps the
                            ' first 3 characters, "abc".
                            Dim x As Integer = InStr(P6StartValue, " ")
                            If x > 0 Then
                                P6StartValue = Left(P6StartValue, x - 1)
                                If IsDate(P6StartValue) Then
                                    P6XmlStartDate = P6StartValue
                                    mStartIsActualDate = True
                                Else
                                    ' P6StartValue is now non-empty, so the planned-start block
                                    ' below is skipped and the sentinel stands.
                                    P6XmlStartDate = Date.MaxValue
                                End If
                            Else
                                P6XmlStartDate = Date.MaxValue
                            End If
                        End If
                    End If
                End If
                ' True only when the actual element is missing or its text is empty. Actual text
                ' that cannot be used still blocks this fallback.
                If P6StartValue = "" Then
                    If mPlannedStartName <> "" Then
                        datex = pXMLRec.Element(P6v2ns + mPlannedStartName)
                        If datex IsNot Nothing Then
                            P6StartValue = datex.Value
                            If P6StartValue <> "" Then
                                If IsDate(P6StartValue) Then
                                    P6XmlStartDate = P6StartValue
                                Else
                                    If IsNumeric(P6StartValue) Then
                                        Dim value As Double = P6StartValue
                                        P6XmlStartDate = DateTime.FromOADate(value)
                                    Else
                                        P6StartValue = Trim(P6StartValue)
                                        Dim x As Integer = InStr(P6StartValue, " ")
                                        If x > 0 Then
                                            P6StartValue = Left(P6StartValue, x - 1)
                                            If IsDate(P6StartValue) Then
                                                P6XmlStartDate = P6StartValue
                                            Else
                                                P6XmlStartDate = Date.MaxValue
                                            End If
                                        Else
                                            P6XmlStartDate = Date.MaxValue
                                        End If
                                    End If
                                End If
                            Else
                                P6XmlStartDate = Date.MaxValue
                            End If
                        Else
                            P6XmlStartDate = Date.MaxValue
                        End If
                    Else
                        P6XmlStartDate = Date.MaxValue
                    End If
                End If
            Else
                ' With no actual-start name configured, the planned start is never tried.
                P6XmlStartDate = Date.MaxValue
            End If
        Catch ex As Exception
            ' Any exception in the Try ends here. If no text had been read yet, the result is the
            ' sentinel. Otherwise the text before the first space is converted to Date when it is
            ' a date, and the sentinel is returned when it is not.
            ' StartIsActualDate is only set True after a conversion succeeds, and nothing that can
            ' throw runs after that, so a date returned from this catch is never flagged as
            ' actual.
            If P6StartValue = "" Then
                P6XmlStartDate = Date.MaxValue
            Else
                ' Split with a limit of 2 gives at most two parts; parts(0) is the text before the
                ' first space, or the whole text when it has no space.
                Dim parts() As String = Split(P6StartValue, " ", 2, CompareMethod.Binary)
                If parts.Length > 0 AndAlso IsDate(parts(0)) Then
                    P6XmlStartDate = parts(0)
                Else
                    P6XmlStartDate = Date.MaxValue
                End If
            End If
        End Try
    End Function
    ''' <summary>
    ''' True only when the returned start came from ActualStartName in the Try.
    ''' </summary>
    Private mStartIsActualDate As Boolean
    Public Property StartIsActualDate() As Boolean
        Get
            StartIsActualDate = mStartIsActualDate
        End Get
        Set(ByVal value As Boolean)
            mStartIsActualDate = value
        End Set
    End Property
    ''' <summary>
    ''' True only when the returned finish came from ActualFinishName in the Try.
    ''' </summary>
    Private mFinishIsActualDate As Boolean
    Public Property FinishIsActualDate() As Boolean
        Get
            FinishIsActualDate = mFinishIsActualDate
        End Get
        Set(ByVal value As Boolean)
            mFinishIsActualDate = value
        End Set
    End Property
    ''' <summary>
    ''' Follows P6XmlStartDate with the actual finish, planned finish and DateTime.MinValue in place
    ''' of the start names and Date.MaxValue. The result is built in ThisDate and returned once,
    ''' after the last branch.
    ''' </summary>
    Public Function P6XmlFinishDate(ByVal pXMLRec As XElement) As Date
        Dim P6FinishValue As String = ""

        Try
            mFinishIsActualDate = False
            ' Starts at the sentinel, so any path that assigns nothing returns DateTime.MinValue.
            Dim ThisDate As Date = DateTime.MinValue
            If mActualFinishName <> "" Then
                Dim datex As XElement
                datex = pXMLRec.Element(P6v2ns + mActualFinishName)
                If datex IsNot Nothing Then
                    P6FinishValue = datex.Value
                    If P6FinishValue <> "" Then
                        If IsDate(P6FinishValue) Then
                            ThisDate = P6FinishValue
                            ' The flag is set only after the conversion succeeds, so a finish
                            ' returned from the Catch is never flagged as actual.
                            mFinishIsActualDate = True
                        Else
                            If IsNumeric(P6FinishValue) Then
                                Dim value As Double = P6FinishValue
                                ThisDate = DateTime.FromOADate(value)
                                mFinishIsActualDate = True
                            Else
                                P6FinishValue = Trim(P6FinishValue)
                                Dim x As Integer = InStr(P6FinishValue, " ")
                                If x > 0 Then
                                    P6FinishValue = Left(P6FinishValue, x - 1)
                                    If IsDate(P6FinishValue) Then
                                        ThisDate = P6FinishValue
                                        mFinishIsActualDate = True
                                    Else
                                        ThisDate = DateTime.MinValue
                                    End If
                                Else
                                    ThisDate = DateTime.MinValue
                                End If
                            End If
                        End If
                    End If
                End If
                ' The planned finish is tried only when the actual text is empty; actual text that
                ' cannot be used returns the sentinel.
                If P6FinishValue = "" Then
                    If mPlannedFinishName <> "" Then
                        datex = pXMLRec.Element(P6v2ns + mPlannedFinishName)
                        If datex IsNot Nothing Then
                            P6FinishValue = datex.Value
                            If P6FinishValue <> "" Then
                                If IsDate(P6FinishValue) Then
                                    ThisDate = P6FinishValue
                                Else
                                    If IsNumeric(P6FinishValue) Then
                                        Dim value As Double = P6FinishValue
                                        ThisDate = DateTime.FromOADate(value)
                                    Else
                                        P6FinishValue = Trim(P6FinishValue)
                                        Dim x As Integer = InStr(P6FinishValue, " ")
                                        If x > 0 Then
                                            P6FinishValue = Left(P6FinishValue, x - 1)
                                            If IsDate(P6FinishValue) Then
                                                ThisDate = P6FinishValue
                                            Else
                                                ThisDate = DateTime.MinValue
                                            End If
                                        Else
                                            ThisDate = DateTime.MinValue
                                        End If
                                    End If
                                End If
                            Else
                                ThisDate = DateTime.MinValue
                            End If
                        Else
                            ThisDate = DateTime.MinValue
                        End If
                    Else
                        ThisDate = DateTime.MinValue
                    End If
                End If
            Else
                ' With no actual-finish name configured, the planned finish is never read.
                ThisDate = DateTime.MinValue
            End If
            ' A throw anywhere above skips this line, and the Catch alone decides the result.
            P6XmlFinishDate = ThisDate
        Catch ex As Exception

            If P6FinishValue = "" Then
                P6XmlFinishDate = DateTime.MinValue
            Else
                ' The text before the first space is tried as a date, the same recovery the start
                ' reader uses.
                Dim parts() As String = Split(P6FinishValue, " ", 2, CompareMethod.Binary)
                If parts.Length > 0 AndAlso IsDate(parts(0)) Then
                    P6XmlFinishDate = parts(0)
                Else
                    P6XmlFinishDate = DateTime.MinValue
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' The data location choices for the successor, code and calendar exports are only persisted
    ''' here.
    ''' </summary>
    Private mP6SuccessorsXMLDataLocation As eP6XMLDataLocation
    Public Property P6SuccessorsXMLDataLocation() As eP6XMLDataLocation
        Get
            P6SuccessorsXMLDataLocation = mP6SuccessorsXMLDataLocation
        End Get
        Set(ByVal Value As eP6XMLDataLocation)
            mP6SuccessorsXMLDataLocation = Value
        End Set
    End Property
    Private mP6CodesXMLDataLocation As eP6XMLDataLocation
    Public Property P6CodesXMLDataLocation() As eP6XMLDataLocation
        Get
            P6CodesXMLDataLocation = mP6CodesXMLDataLocation
        End Get
        Set(ByVal Value As eP6XMLDataLocation)
            mP6CodesXMLDataLocation = Value
        End Set
    End Property
    Private mP6CalendarsXMLDataLocation As eP6XMLDataLocation
    Public Property P6CalendarsXMLDataLocation() As eP6XMLDataLocation
        Get
            P6CalendarsXMLDataLocation = mP6CalendarsXMLDataLocation
        End Get
        Set(ByVal Value As eP6XMLDataLocation)
            mP6CalendarsXMLDataLocation = Value
        End Set
    End Property
    Private mP6CalendarsLastXMLFileName As String
    Public Property P6CalendarsLastXMLFileName() As String
        Get
            P6CalendarsLastXMLFileName = mP6CalendarsLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP6CalendarsLastXMLFileName = Value
        End Set
    End Property
    Private mP6CalendarsLastXMLFileLocation As String
    Public Property P6CalendarsLastXMLFileLocation() As String
        Get
            P6CalendarsLastXMLFileLocation = mP6CalendarsLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP6CalendarsLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Joins location and name with one backslash. Location "D:\Exports" and name "cal.xml" give
    ''' "D:\Exports\cal.xml". An empty location gives "\cal.xml".
    ''' </summary>
    Public ReadOnly Property P6CalendarsLastXMLFilePath() As String
        Get
            P6CalendarsLastXMLFilePath = mP6CalendarsLastXMLFileLocation + "\" + mP6CalendarsLastXMLFileName
        End Get
    End Property
    Private mP6ActivitiesLastXMLFileName As String
    Public Property P6ActivitiesLastXMLFileName() As String
        Get
            P6ActivitiesLastXMLFileName = mP6ActivitiesLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP6ActivitiesLastXMLFileName = Value
        End Set
    End Property
    Private mP6ActivitiesLastXMLFileLocation As String
    Public Property P6ActivitiesLastXMLFileLocation() As String
        Get
            P6ActivitiesLastXMLFileLocation = mP6ActivitiesLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP6ActivitiesLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Built the same way from the activity file location and name.
    ''' </summary>
    Public ReadOnly Property P6ActivitysLastXMLFilePath() As String
        Get
            P6ActivitysLastXMLFilePath = mP6ActivitiesLastXMLFileLocation + "\" + mP6ActivitiesLastXMLFileName
        End Get
    End Property

    Private mP6SuccessorsLastXMLFileName As String
    Public Property P6SuccessorsLastXMLFileName() As String
        Get
            P6SuccessorsLastXMLFileName = mP6SuccessorsLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP6SuccessorsLastXMLFileName = Value
        End Set
    End Property
    Private mP6SuccessorsLastXMLFileLocation As String
    Public Property P6SuccessorsLastXMLFileLocation() As String
        Get
            P6SuccessorsLastXMLFileLocation = mP6SuccessorsLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP6SuccessorsLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Built the same way from the successor file location and name.
    ''' </summary>
    Public ReadOnly Property P6SuccessorsLastXMLFilePath() As String
        Get
            P6SuccessorsLastXMLFilePath = mP6SuccessorsLastXMLFileLocation + "\" + mP6SuccessorsLastXMLFileName
        End Get
    End Property

    Private mP6CodesLastXMLFileName As String
    Public Property P6CodesLastXMLFileName() As String
        Get
            P6CodesLastXMLFileName = mP6CodesLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP6CodesLastXMLFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Built the same way from the code file location and name.
    ''' </summary>
    Public ReadOnly Property P6CodesLastXMLFilePath() As String
        Get
            P6CodesLastXMLFilePath = mP6CodesLastXMLFileLocation + "\" + mP6CodesLastXMLFileName
        End Get
    End Property
    ''' <summary>
    ''' Child element names inside each activity code record, used by P6XmlActivityRec for the type
    ''' id, value id and value name.
    ''' </summary>
    Private mP6ActivityCodeTypeIdName As String
    Public Property P6ActivityCodeTypeIdName() As String
        Get
            P6ActivityCodeTypeIdName = mP6ActivityCodeTypeIdName
        End Get
        Set(ByVal Value As String)
            mP6ActivityCodeTypeIdName = Value
        End Set
    End Property
    ''' <summary>
    ''' Working values for the code record being read. Afterwards they hold the last code record's
    ''' values, or 0 and "" when the activity had none.
    ''' </summary>
    Private mP6ActivityCodeTypeId As Integer
    Public Property P6ActivityCodeTypeId() As Integer
        Get
            P6ActivityCodeTypeId = mP6ActivityCodeTypeId
        End Get
        Set(ByVal Value As Integer)
            mP6ActivityCodeTypeId = Value
        End Set
    End Property

    Private mP6ActivityCodeValueIdName As String
    Public Property P6ActivityCodeValueIdName() As String
        Get
            P6ActivityCodeValueIdName = mP6ActivityCodeValueIdName
        End Get
        Set(ByVal Value As String)
            mP6ActivityCodeValueIdName = Value
        End Set
    End Property

    Private mP6ActivityCodeValueId As Integer
    Public Property P6ActivityCodeValueId() As Integer
        Get
            P6ActivityCodeValueId = mP6ActivityCodeValueId
        End Get
        Set(ByVal Value As Integer)
            mP6ActivityCodeValueId = Value
        End Set
    End Property

    Private mP6ActivityCodeValueNameName As String
    Public Property P6ActivityCodeValueNameName() As String
        Get
            P6ActivityCodeValueNameName = mP6ActivityCodeValueNameName
        End Get
        Set(ByVal Value As String)
            mP6ActivityCodeValueNameName = Value
        End Set
    End Property
    Private mP6ActivityCodeValueName As String
    Public Property P6ActivityCodeValueName() As String
        Get
            P6ActivityCodeValueName = mP6ActivityCodeValueName
        End Get
        Set(ByVal Value As String)
            mP6ActivityCodeValueName = Value
        End Set
    End Property

    ''' <summary>
    ''' When this is empty, no codes are read and all six slots stay "".
    ''' </summary>
    Private mP6ActivityCodeRecordName As String
    Public Property P6ActivityCodeRecordName() As String
        Get
            P6ActivityCodeRecordName = mP6ActivityCodeRecordName
        End Get
        Set(ByVal Value As String)
            mP6ActivityCodeRecordName = Value
        End Set
    End Property

    ''' <summary>
    ''' Element names for the separate code export, stored and persisted only.
    ''' </summary>
    Private mP6CodeActivityCodeRecordName As String
    Public Property P6CodeActivityCodeRecordName() As String
        Get
            P6CodeActivityCodeRecordName = mP6CodeActivityCodeRecordName
        End Get
        Set(ByVal Value As String)
            mP6CodeActivityCodeRecordName = Value
        End Set
    End Property
    Private mP6CodeActivityTypeIDName As String
    Public Property P6CodeActivityTypeIDName() As String
        Get
            P6CodeActivityTypeIDName = mP6CodeActivityTypeIDName
        End Get
        Set(ByVal Value As String)
            mP6CodeActivityTypeIDName = Value
        End Set
    End Property
    Private mP6CodeActivityCodeIDName As String
    Public Property P6CodeActivityCodeIDName() As String
        Get
            P6CodeActivityCodeIDName = mP6CodeActivityCodeIDName
        End Get
        Set(ByVal Value As String)
            mP6CodeActivityCodeIDName = Value
        End Set
    End Property
    Private mP6CodeActivityCodeValueName As String
    Public Property P6CodeActivityCodeValueName() As String
        Get
            P6CodeActivityCodeValueName = mP6CodeActivityCodeValueName
        End Get
        Set(ByVal Value As String)
            mP6CodeActivityCodeValueName = Value
        End Set
    End Property
    Private mP6CodeActivityCodeDescriptionName As String
    Public Property P6CodeActivityCodeDescriptionName() As String
        Get
            P6CodeActivityCodeDescriptionName = mP6CodeActivityCodeDescriptionName
        End Get
        Set(ByVal Value As String)
            mP6CodeActivityCodeDescriptionName = Value
        End Set
    End Property
    Private mP6CodesLastXMLFileLocation As String
    Public Property P6CodesLastXMLFileLocation() As String
        Get
            P6CodesLastXMLFileLocation = mP6CodesLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP6CodesLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Successor export element names, stored and persisted only.
    ''' </summary>
    Private mP6SuccessorRecordName As String
    Public Property P6SuccessorRecordName() As String
        Get
            P6SuccessorRecordName = mP6SuccessorRecordName
        End Get
        Set(ByVal Value As String)
            mP6SuccessorRecordName = Value
        End Set
    End Property
    Private mP6SuccessorPredecessorsActivityIDName As String
    Public Property P6SuccessorPredecessorActivityIDName() As String
        Get
            P6SuccessorPredecessorActivityIDName = mP6SuccessorPredecessorsActivityIDName
        End Get
        Set(ByVal Value As String)
            mP6SuccessorPredecessorsActivityIDName = Value
        End Set
    End Property
    Private mP6SuccessorActivityIDName As String
    Public Property P6SuccessorActivityIDName() As String
        Get
            P6SuccessorActivityIDName = mP6SuccessorActivityIDName
        End Get
        Set(ByVal Value As String)
            mP6SuccessorActivityIDName = Value
        End Set
    End Property
    Private mP6SuccessorRelationTypeName As String
    Public Property P6SuccessorRelationTypeName() As String
        Get
            P6SuccessorRelationTypeName = mP6SuccessorRelationTypeName
        End Get
        Set(ByVal Value As String)
            mP6SuccessorRelationTypeName = Value
        End Set
    End Property

    Private mP6SuccessorRelationLagDaysName As String
    Public Property P6SuccessorRelationLagDaysName() As String
        Get
            P6SuccessorRelationLagDaysName = mP6SuccessorRelationLagDaysName
        End Get
        Set(ByVal Value As String)
            mP6SuccessorRelationLagDaysName = Value
        End Set
    End Property

    ''' <summary>
    ''' Persisted under P6RelationLagUnits; lags are not converted in this class.
    ''' </summary>
    Private mP6SuccessorRelationLagUnits As eLinkLagDurationUnits
    Public Property P6SuccessorRelationLagUnits As eLinkLagDurationUnits
        Get
            P6SuccessorRelationLagUnits = mP6SuccessorRelationLagUnits
        End Get
        Set(ByVal Value As eLinkLagDurationUnits)
            mP6SuccessorRelationLagUnits = Value
        End Set
    End Property
    ''' <summary>
    ''' Cases are tested in the order SS, FS, FF, SF, and the first match wins. If SS and FS are
    ''' both set to 1, code 1 gives StartToStart. With FS=1, SS=2, FF=3 and SF=4, code 3 gives
    ''' FinishToFinish, and any code matching none of them, such as 7, gives FinishToStart.
    ''' </summary>
    Public Function DalreliaLinkType(ByVal pP6LinkType As Integer) As eRelationType
        Select Case pP6LinkType
            Case mP6RelationTypeSS
                DalreliaLinkType = eRelationType.StartToStart
            Case mP6RelationTypeFS
                DalreliaLinkType = eRelationType.FinishToStart
            Case mP6RelationTypeFF
                DalreliaLinkType = eRelationType.FinishToFinish
            Case mP6RelationTypeSF
                DalreliaLinkType = eRelationType.StartToFinish
            Case Else
                DalreliaLinkType = eRelationType.FinishToStart
        End Select

    End Function
    ''' <summary>
    ''' Relationship codes loaded from settings in the constructor; they are 0 only if a setting
    ''' holds 0.
    ''' </summary>
    Private mP6RelationTypeFS As Integer
    Public Property P6RelationTypeFS() As Integer
        Get
            P6RelationTypeFS = mP6RelationTypeFS
        End Get
        Set(ByVal Value As Integer)
            mP6RelationTypeFS = Value
        End Set
    End Property
    Private mP6RelationTypeFF As Integer
    Public Property P6RelationTypeFF() As Integer
        Get
            P6RelationTypeFF = mP6RelationTypeFF
        End Get
        Set(ByVal Value As Integer)
            mP6RelationTypeFF = Value
        End Set
    End Property
    Private mP6RelationTypeSS As Integer
    Public Property P6RelationTypeSS() As Integer
        Get
            P6RelationTypeSS = mP6RelationTypeSS
        End Get
        Set(ByVal Value As Integer)
            mP6RelationTypeSS = Value
        End Set
    End Property
    Private mP6RelationTypeSF As Integer
    Public Property P6RelationTypeSF() As Integer
        Get
            P6RelationTypeSF = mP6RelationTypeSF
        End Get
        Set(ByVal Value As Integer)
            mP6RelationTypeSF = Value
        End Set
    End Property

    ''' <summary>
    ''' Import switches persisted as P6SuccessorIncludeRelationships and P6CodeIncludeActivityCodes;
    ''' this class only stores them.
    ''' </summary>
    Private mP6SuccessorIncludeRelationships As Boolean
    Public Property P6SuccessorIncludeRelationships() As Boolean
        Get
            P6SuccessorIncludeRelationships = mP6SuccessorIncludeRelationships
        End Get
        Set(ByVal Y As Boolean)
            mP6SuccessorIncludeRelationships = Y
        End Set
    End Property

    Private mP6CodeIncludeActivityCodes As Boolean
    Public Property P6CodeIncludeActivityCodes() As Boolean
        Get
            P6CodeIncludeActivityCodes = mP6CodeIncludeActivityCodes
        End Get
        Set(ByVal Y As Boolean)
            mP6CodeIncludeActivityCodes = Y
        End Set
    End Property


    ''' <summary>
    ''' Calendar holiday element names, persisted only.
    ''' </summary>
    Private mP6CalendarHolidayDateName As String
    Public Property P6CalendarHolidayDateName() As String
        Get
            P6CalendarHolidayDateName = mP6CalendarHolidayDateName
        End Get
        Set(ByVal Value As String)
            mP6CalendarHolidayDateName = Value
        End Set
    End Property
    Private mP6CalendarHolidayRecordName As String
    Public Property P6CalendarHolidayRecordName() As String
        Get
            P6CalendarHolidayRecordName = mP6CalendarHolidayRecordName
        End Get
        Set(ByVal Value As String)
            mP6CalendarHolidayRecordName = Value
        End Set
    End Property
    Private mP6CalendarHolidayName As String
    Public Property P6CalendarHolidayName() As String
        Get
            P6CalendarHolidayName = mP6CalendarHolidayName
        End Get
        Set(ByVal Value As String)
            mP6CalendarHolidayName = Value
        End Set
    End Property
    Private mP6CalendarHolidayWorkTimeName As String
    Public Property P6CalendarHolidayWorkTimeName() As String
        Get
            P6CalendarHolidayWorkTimeName = mP6CalendarHolidayWorkTimeName
        End Get
        Set(ByVal Value As String)
            mP6CalendarHolidayWorkTimeName = Value
        End Set
    End Property

    ''' <summary>
    ''' Calendar record element names for the default flag, id and description, persisted only.
    ''' </summary>
    Private mP6CalendarIsDefaultFlagName As String
    Public Property P6CalendarIsDefaultFlagName() As String
        Get
            P6CalendarIsDefaultFlagName = mP6CalendarIsDefaultFlagName
        End Get
        Set(ByVal Value As String)
            mP6CalendarIsDefaultFlagName = Value
        End Set
    End Property

    Private mP6CalendarIdName As String
    Public Property P6CalendarIdName() As String
        Get
            P6CalendarIdName = mP6CalendarIdName
        End Get
        Set(ByVal Value As String)
            mP6CalendarIdName = Value
        End Set
    End Property

    Private mP6CalendarDescriptionName As String
    Public Property P6CalendarDescriptionName() As String
        Get
            P6CalendarDescriptionName = mP6CalendarDescriptionName
        End Get
        Set(ByVal Value As String)
            mP6CalendarDescriptionName = Value
        End Set
    End Property

    ''' <summary>
    ''' Calendar structure names for the record, work hours, work week and day of week, persisted
    ''' only.
    ''' </summary>
    Private mP6CalendarRecordName As String
    Public Property P6CalendarRecordName() As String
        Get
            P6CalendarRecordName = mP6CalendarRecordName
        End Get
        Set(ByVal Value As String)
            mP6CalendarRecordName = Value
        End Set
    End Property
    Private mP6CalendarWorkHoursRecordName As String
    Public Property P6CalendarWorkHoursRecordName() As String
        Get
            P6CalendarWorkHoursRecordName = mP6CalendarWorkHoursRecordName
        End Get
        Set(ByVal Value As String)
            mP6CalendarWorkHoursRecordName = Value
        End Set
    End Property
    Private mP6CalendarWorkWeekRecordName As String
    Public Property P6CalendarWorkWeekRecordName() As String
        Get
            P6CalendarWorkWeekRecordName = mP6CalendarWorkWeekRecordName
        End Get
        Set(ByVal Value As String)
            mP6CalendarWorkWeekRecordName = Value
        End Set
    End Property
    Private mP6CalendarWorkHoursDayOfWeekName As String
    Public Property P6CalendarWorkHoursDayOfWeekName() As String
        Get
            P6CalendarWorkHoursDayOfWeekName = mP6CalendarWorkHoursDayOfWeekName
        End Get
        Set(ByVal Value As String)
            mP6CalendarWorkHoursDayOfWeekName = Value
        End Set
    End Property

    ''' <summary>
    ''' Work time record and its start and finish element names, persisted only.
    ''' </summary>
    Private mP6CalendarWorkTimeRecordName As String
    Public Property P6CalendarWorkTimeRecordName() As String
        Get
            P6CalendarWorkTimeRecordName = mP6CalendarWorkTimeRecordName
        End Get
        Set(ByVal Value As String)
            mP6CalendarWorkTimeRecordName = Value
        End Set
    End Property
    Private mP6CalendarWorkTimeFinishName As String
    Public Property P6CalendarWorkTimeFinishName() As String
        Get
            P6CalendarWorkTimeFinishName = mP6CalendarWorkTimeFinishName
        End Get
        Set(ByVal Value As String)
            mP6CalendarWorkTimeFinishName = Value
        End Set
    End Property
    Private mP6CalendarWorkTimeStartName As String
    Public Property P6CalendarWorkTimeStartName() As String
        Get
            P6CalendarWorkTimeStartName = mP6CalendarWorkTimeStartName
        End Get
        Set(ByVal Value As String)
            mP6CalendarWorkTimeStartName = Value
        End Set
    End Property

End Class
