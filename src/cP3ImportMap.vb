''' <summary>
''' Holds the user's mapping from XML element names to activity fields, the grouping choices and the
''' last-used file locations. It parses one activity record at a time through P3XmlActivityRec.
''' Settings are loaded on construction and written back by SaveSettings.
''' </summary>
Public Class cP3ImportMap
    ''' <summary>
    ''' Each Name field holds an element name, not a value. The record setter looks for a direct
    ''' child of the record with this name. When this name is empty, the ID lookup is skipped, so
    ''' mP3ActivityID keeps whatever the last record with an ID element gave it.
    ''' </summary>
    Private mActivityIDName As String
    Private mActivityDescriptionName As String
    ''' <summary>
    ''' This holds the description text parsed from the current record, not an element name. When
    ''' the description element is missing, the previous record's text stays here.
    ''' </summary>
    Private mP3ActivityDescription As String
    Private mOriginalDurationName As String
    ''' <summary>
    ''' SaveSettings does not write this unit and LoadSettings does not read it. It keeps only what
    ''' a caller assigns during this instance's life.
    ''' </summary>
    Private mP3ActivityDurationUnits As DalreliaGeneral.eActivityDurationUnits
    ''' <summary>
    ''' This is the parsed numeric duration for the current record. It becomes 0 when the element is
    ''' missing or its name is empty, and keeps the previous value when the text cannot be read as a
    ''' number.
    ''' </summary>
    Private mOriginalDuration As Single
    Private mRemainingDurationName As String
    ''' <summary>
    ''' Remaining duration follows the same reset and keep rules as the original duration, but is
    ''' parsed independently of it.
    ''' </summary>
    Private mRemainingDuration As Single
    ''' <summary>
    ''' The early-start name is consulted only as a fallback inside P3XmlStartDate, after the
    ''' actual-start value turned out missing or empty.
    ''' </summary>
    Private mEarlyStartName As String
    ''' <summary>
    ''' An empty actual-start name makes P3XmlStartDate return Date.MaxValue without looking at the
    ''' early start at all.
    ''' </summary>
    Private mActualStartName As String
    ''' <summary>
    ''' The early-finish name is used only as the fallback inside P3XmlFinishDate.
    ''' </summary>
    Private mEarlyFinishName As String
    ''' <summary>
    ''' An empty actual-finish name makes P3XmlFinishDate return Date.MinValue at once, whatever the
    ''' early-finish name holds.
    ''' </summary>
    Private mActualFinishName As String

    ''' <summary>
    ''' Grouping levels default to None, but LoadSettings in the constructor overwrites these
    ''' defaults with the saved values.
    ''' </summary>
    Private mGroupLevel1 As DalreliaGeneral.eP3GroupItem = DalreliaGeneral.eP3GroupItem.None
    Private mGroupLevel2 As DalreliaGeneral.eP3GroupItem = DalreliaGeneral.eP3GroupItem.None
    Private mGroupLevel3 As DalreliaGeneral.eP3GroupItem = DalreliaGeneral.eP3GroupItem.None
    Private mGroupLevel4 As DalreliaGeneral.eP3GroupItem = DalreliaGeneral.eP3GroupItem.None
    Private mGroupLevel5 As DalreliaGeneral.eP3GroupItem = DalreliaGeneral.eP3GroupItem.None
    Private mGroupLevel6 As DalreliaGeneral.eP3GroupItem = DalreliaGeneral.eP3GroupItem.None
    ''' <summary>
    ''' Nothing in this class adds to this list. It is not saved or loaded, and it is kept apart
    ''' from the four ActivitySubFieldN objects that the record setter and SaveSettings use.
    ''' </summary>
    Private mActivitySubFields As New SortedList(Of Integer, cP3ActivityIDSubField)
    ''' <summary>
    ''' SortedList.Values is a live view of this particular list instance. Assigning a new list
    ''' through ActivitySubFields leaves this view on the original list.
    ''' </summary>
    Private mActivitySubFieldList As IList(Of cP3ActivityIDSubField) = mActivitySubFields.Values
    ''' <summary>
    ''' This mode picks the source that DalreliaActivityID reads: the raw ID or one of the four
    ''' sub-field objects. It is persisted through My.Settings.
    ''' </summary>
    Private mActivityIDFromField As DalreliaGeneral.eP3ActivityIDFromField
    ''' <summary>
    ''' This field works as a scratch value. DalreliaActivityID overwrites it on each read, so
    ''' assigning it anywhere else has no lasting effect.
    ''' </summary>
    Private mDalreliaActivityID As String
    ''' <summary>
    ''' LoadSettings creates all four sub-field objects. The record setter forwards IDs to them, and
    ''' SaveSettings reads their StartPos, EndPos and Level, so all four must stay non-null.
    ''' </summary>
    Private mActivitySubField1 As cP3ActivityIDSubField
    Private mActivitySubField2 As cP3ActivityIDSubField
    Private mActivitySubField3 As cP3ActivityIDSubField
    Private mActivitySubField4 As cP3ActivityIDSubField
    ''' <summary>
    ''' When False, the record setter forwards no ID to any sub-field. The sub-fields then keep the
    ''' last ID they were given.
    ''' </summary>
    Private mUseActivityIDSubFields As Boolean = False
    ''' <summary>
    ''' These four level numbers are neither saved nor loaded, and they are separate from each
    ''' sub-field object's own Level, which is what SaveSettings stores.
    ''' </summary>
    Private mGroupByActivityIDSubFields1Level As Integer
    Private mGroupByActivityIDSubFields2Level As Integer
    Private mGroupByActivityIDSubFields3Level As Integer
    Private mGroupByActivityIDSubFields4Level As Integer
    ''' <summary>
    ''' These four flags are persisted. Flags 3 and 4 also decide whether the record setter passes
    ''' IDs to sub-fields 3 and 4.
    ''' </summary>
    Private mGroupByActivityIDSubFields1 As Boolean
    Private mGroupByActivityIDSubFields2 As Boolean
    Private mGroupByActivityIDSubFields3 As Boolean
    Private mGroupByActivityIDSubFields4 As Boolean
    ''' <summary>
    ''' Description grouping is stored together with the character count as one number in
    ''' My.Settings, so this flag and mGroupDescriptionCharacters must be read as a pair.
    ''' </summary>
    Private mGroupByDescription As Boolean = False
    ''' <summary>
    ''' LoadSettings replaces this default of 1, setting 0 when description grouping is off.
    ''' </summary>
    Private mGroupDescriptionCharacters As Integer = 1
    ''' <summary>
    ''' The description grouping level is not part of the saved settings.
    ''' </summary>
    Private mGroupDescriptionLevel As Integer
    ''' <summary>
    ''' The six code grouping flags and levels are not saved or loaded. Each new instance starts
    ''' with every code grouping off at level 0.
    ''' </summary>
    Private mGroupByCode1 As Boolean = False
    Private mGroupCode1Level As Integer = 0
    Private mGroupByCode2 As Boolean = False
    Private mGroupCode2Level As Integer = 0
    Private mGroupByCode3 As Boolean = False
    Private mGroupCode3Level As Integer = 0
    Private mGroupByCode4 As Boolean = False
    Private mGroupCode4Level As Integer = 0
    Private mGroupByCode5 As Boolean = False
    Private mGroupCode5Level As Integer = 0
    Private mGroupByCode6 As Boolean = False
    Private mGroupCode6Level As Integer = 0
    ''' <summary>
    ''' The six code names are persisted. An empty name means that code is never read from a record
    ''' and its value stays "".
    ''' </summary>
    Private mCode1Name As String
    ''' <summary>
    ''' Each record assignment resets all six code values to "" before reading, so these always
    ''' describe the current record only.
    ''' </summary>
    Private mCode1Value As String
    ''' <summary>
    ''' Code descriptions are set only through their properties. Neither the record setter nor
    ''' LoadSettings fills them.
    ''' </summary>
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


    ''' <summary>
    ''' This keeps a reference to the last assigned record; the parsed fields are copies of its
    ''' values taken at assignment time.
    ''' </summary>
    Private mP3XmlRec As Xml.Linq.XElement
    ''' <summary>
    ''' This holds the ID element's text from the last record that had one. An empty ID text is
    ''' stored too, but it is not forwarded to the sub-fields.
    ''' </summary>
    Private mP3ActivityID As String
    ''' <summary>
    ''' Start and finish are filled by P3XmlStartDate and P3XmlFinishDate during record assignment,
    ''' or directly through the Start and Finish setters.
    ''' </summary>
    Private mStart As Date
    Private mFinish As Date
    ''' <summary>
    ''' These flags are reset and set inside the two date functions, so they always refer to the
    ''' most recent call of each function.
    ''' </summary>
    Private mStartIsActualDate As Boolean
    Private mFinishIsActualDate As Boolean

    ''' <summary>
    ''' The four Dbf name and location fields have no counterpart in SaveSettings or LoadSettings,
    ''' so they live only as long as this instance.
    ''' </summary>
    Private mP3ActivitiesLastDbfFileName As String
    Private mP3ActivitiesLastDbfFileLocation As String
    Private mP3SuccessorsLastDbfFileName As String
    Private mP3SuccessorsLastDbfFileLocation As String


    ''' <summary>
    ''' These three data-location values are persisted and only passed through this class; no
    ''' parsing here reads them.
    ''' </summary>
    Private mP3SuccessorsXMLDataLocation As DalreliaGeneral.eP6XMLDataLocation
    Private mP3CodesXMLDataLocation As DalreliaGeneral.eP6XMLDataLocation
    Private mP3CalendarsXMLDataLocation As DalreliaGeneral.eP6XMLDataLocation
    ''' <summary>
    ''' The XML file names and locations below are saved and loaded in pairs, and the XMLFilePath
    ''' properties join each pair.
    ''' </summary>
    Private mP3ActivitiesLastXMLFileName As String
    Private mP3ActivitiesLastXMLFileLocation As String
    Private mP3SuccessorsLastXMLFileName As String
    Private mP3SuccessorsLastXMLFileLocation As String
    Private mP3CodesLastXMLFileName As String
    ''' <summary>
    ''' The code-file and successor-file element names are persisted for other readers; the activity
    ''' record setter does not use them.
    ''' </summary>
    Private mP3CodeRecordName As String
    Private mP3CodeActivityIDName As String
    Private mP3CodeActivityCodeName As String
    Private mP3CodeActivityCodeValueName As String
    Private mP3CodeActivityCodeDescriptionName As String
    Private mP3CodesLastXMLFileLocation As String
    Private mP3SuccessorRecordName As String
    Private mP3SuccessorPredecessorsActivityIDName As String
    Private mP3SuccessorActivityIDName As String
    Private mP3SuccessorRelationTypeName As String
    Private mP3SuccessorRelationLagDaysName As String
    ''' <summary>
    ''' Both include flags are persisted with the other successor and code settings.
    ''' </summary>
    Private mP3SuccessorIncludeRelationships As Boolean
    Private mP3CodeIncludeActivityCodes As Boolean

    ''' <summary>
    ''' LoadSettings runs here so the field names and the four sub-field objects are in place before
    ''' the first record is assigned. SaveSettings and the record setter both dereference those
    ''' objects.
    ''' </summary>
    Public Sub New()
        LoadSettings()
    End Sub
    ''' <summary>
    ''' A change takes effect on the next record assignment and is written to My.Settings only when
    ''' SaveSettings runs.
    ''' </summary>
    Public Property ActivityIDName() As String
        Get
            Return mActivityIDName
        End Get
        Set(ByVal Value As String)
            mActivityIDName = Value
        End Set
    End Property
    Public Property ActivityDescriptionName() As String
        Get
            Return mActivityDescriptionName
        End Get
        Set(ByVal Value As String)
            mActivityDescriptionName = Value
        End Set
    End Property

    ''' <summary>
    ''' A value set here lasts only until the next record that contains the description element.
    ''' </summary>
    Public Property P3ActivityDescription() As String
        Get
            Return mP3ActivityDescription
        End Get
        Set(ByVal Value As String)
            mP3ActivityDescription = Value
        End Set
    End Property
    Public Property OriginalDurationName() As String
        Get
            Return mOriginalDurationName
        End Get
        Set(ByVal Value As String)
            mOriginalDurationName = Value
        End Set
    End Property
    ''' <summary>
    ''' The unit is only stored and returned; the duration parsing below does not convert between
    ''' units.
    ''' </summary>
    Public Property P3ActivityDurationUnits() As DalreliaGeneral.eActivityDurationUnits
        Get
            Return mP3ActivityDurationUnits
        End Get
        Set(ByVal Value As DalreliaGeneral.eActivityDurationUnits)
            mP3ActivityDurationUnits = Value
        End Set
    End Property
    ''' <summary>
    ''' A value set here is replaced on the next record assignment, unless that record has a
    ''' non-empty duration that cannot be parsed.
    ''' </summary>
    Public Property OriginalDuration() As Single
        Get
            Return mOriginalDuration
        End Get
        Set(ByVal Value As Single)
            mOriginalDuration = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the element name for the remaining duration; an empty name resets RemainingDuration
    ''' to 0 on each record.
    ''' </summary>
    Public Property RemainingDurationName() As String
        Get
            Return mRemainingDurationName
        End Get
        Set(ByVal Value As String)
            mRemainingDurationName = Value
        End Set
    End Property
    Public Property RemainingDuration() As Single
        Get
            Return mRemainingDuration
        End Get
        Set(ByVal Value As Single)
            mRemainingDuration = Value
        End Set
    End Property
    Public Property EarlyStartName() As String
        Get
            Return mEarlyStartName
        End Get
        Set(ByVal Value As String)
            mEarlyStartName = Value
        End Set
    End Property
    Public Property ActualStartName() As String
        Get
            Return mActualStartName
        End Get
        Set(ByVal Value As String)
            mActualStartName = Value
        End Set
    End Property
    Public Property EarlyFinishName() As String
        Get
            Return mEarlyFinishName
        End Get
        Set(ByVal Value As String)
            mEarlyFinishName = Value
        End Set
    End Property
    Public Property ActualFinishName() As String
        Get
            Return mActualFinishName
        End Get
        Set(ByVal Value As String)
            mActualFinishName = Value
        End Set
    End Property

    ''' <summary>
    ''' The six group levels are saved and loaded slot for slot, so GroupLevel1 always round-trips
    ''' to P3GroupLevel1.
    ''' </summary>
    Public Property GroupLevel1() As DalreliaGeneral.eP3GroupItem
        Get
            Return mGroupLevel1
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3GroupItem)
            mGroupLevel1 = Value
        End Set
    End Property
    Public Property GroupLevel2() As DalreliaGeneral.eP3GroupItem
        Get
            Return mGroupLevel2
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3GroupItem)
            mGroupLevel2 = Value
        End Set
    End Property
    Public Property GroupLevel3() As DalreliaGeneral.eP3GroupItem
        Get
            Return mGroupLevel3
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3GroupItem)
            mGroupLevel3 = Value
        End Set
    End Property
    Public Property GroupLevel4() As DalreliaGeneral.eP3GroupItem
        Get
            Return mGroupLevel4
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3GroupItem)
            mGroupLevel4 = Value
        End Set
    End Property
    Public Property GroupLevel5() As DalreliaGeneral.eP3GroupItem
        Get
            Return mGroupLevel5
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3GroupItem)
            mGroupLevel5 = Value
        End Set
    End Property
    Public Property GroupLevel6() As DalreliaGeneral.eP3GroupItem
        Get
            Return mGroupLevel6
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3GroupItem)
            mGroupLevel6 = Value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the list here leaves mActivitySubFieldList pointing at the old list's values.
    ''' </summary>
    Public Property ActivitySubFields() As SortedList(Of Integer, cP3ActivityIDSubField)
        Get
            Return mActivitySubFields
        End Get
        Set(ByVal Value As SortedList(Of Integer, cP3ActivityIDSubField))
            mActivitySubFields = Value
        End Set
    End Property
    ''' <summary>
    ''' Changing the mode alters what the next DalreliaActivityID read returns, without needing a
    ''' new record.
    ''' </summary>
    Public Property ActivityIDFromField() As DalreliaGeneral.eP3ActivityIDFromField
        Get
            Return mActivityIDFromField
        End Get
        Set(ByVal Value As DalreliaGeneral.eP3ActivityIDFromField)
            mActivityIDFromField = Value
        End Set
    End Property
    Public ReadOnly Property DalreliaActivityID() As String
        Get
            ' The ID is recomputed from the current mode on every read, overwriting
            ' mDalreliaActivityID each time. The sub-field modes return that sub-field's
            ' FieldValue, which follows the last P3ActivityID the record setter gave that
            ' sub-field. Any mode not listed yields "".
            Select Case mActivityIDFromField
                ' In this mode the raw ID passes through unchanged, so an ID of "A100" from the
                ' last record reads back as "A100".
                Case DalreliaGeneral.eP3ActivityIDFromField.ExistingP3ActivityID
                    mDalreliaActivityID = mP3ActivityID
                ' The sub-field is read whatever UseActivityIDSubFields says. With forwarding off,
                ' it reports a value based on the last ID it received earlier, if any.
                Case DalreliaGeneral.eP3ActivityIDFromField.UseSubField1
                    mDalreliaActivityID = mActivitySubField1.FieldValue
                Case DalreliaGeneral.eP3ActivityIDFromField.UseSubField2
                    mDalreliaActivityID = mActivitySubField2.FieldValue
                ' Sub-field 3 receives IDs only while GroupByActivityIDSubFields3 is True. With
                ' that flag off, this mode reads a value based on an older ID.
                Case DalreliaGeneral.eP3ActivityIDFromField.UseSubField3
                    mDalreliaActivityID = mActivitySubField3.FieldValue
                ' Sub-field 4 needs both GroupByActivityIDSubFields3 and
                ' GroupByActivityIDSubFields4 to receive IDs, so it depends on two flags.
                Case DalreliaGeneral.eP3ActivityIDFromField.UseSubField4
                    mDalreliaActivityID = mActivitySubField4.FieldValue
                Case Else
                    mDalreliaActivityID = ""
            End Select
            Return mDalreliaActivityID
        End Get
    End Property

    ''' <summary>
    ''' An object assigned here stays in use until LoadSettings runs again. SaveSettings reads its
    ''' StartPos, EndPos and Level, so assigning Nothing makes SaveSettings throw.
    ''' </summary>
    Public Property ActivitySubField1() As cP3ActivityIDSubField
        Get
            Return mActivitySubField1
        End Get
        Set(ByVal Value As cP3ActivityIDSubField)
            mActivitySubField1 = Value
        End Set
    End Property
    Public Property ActivitySubField2() As cP3ActivityIDSubField
        Get
            Return mActivitySubField2
        End Get
        Set(ByVal Value As cP3ActivityIDSubField)
            mActivitySubField2 = Value
        End Set
    End Property
    Public Property ActivitySubField3() As cP3ActivityIDSubField
        Get
            Return mActivitySubField3
        End Get
        Set(ByVal Value As cP3ActivityIDSubField)
            mActivitySubField3 = Value
        End Set
    End Property
    Public Property ActivitySubField4() As cP3ActivityIDSubField
        Get
            Return mActivitySubField4
        End Get
        Set(ByVal Value As cP3ActivityIDSubField)
            mActivitySubField4 = Value
        End Set
    End Property
    ''' <summary>
    ''' This flag is persisted and gates all ID forwarding to the sub-fields in the record setter.
    ''' </summary>
    Public Property UseActivityIDSubFields() As Boolean
        Get
            Return mUseActivityIDSubFields
        End Get
        Set(ByVal Value As Boolean)
            mUseActivityIDSubFields = Value
        End Set
    End Property
    ''' <summary>
    ''' These level properties only round-trip within this instance, because neither settings method
    ''' touches them.
    ''' </summary>
    Public Property GroupByActivityIDSubFields1Level() As Integer
        Get
            Return mGroupByActivityIDSubFields1Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields1Level = Value
        End Set
    End Property
    Public Property GroupByActivityIDSubFields2Level() As Integer
        Get
            Return mGroupByActivityIDSubFields2Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields2Level = Value
        End Set
    End Property
    Public Property GroupByActivityIDSubFields3Level() As Integer
        Get
            Return mGroupByActivityIDSubFields3Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields3Level = Value
        End Set
    End Property
    Public Property GroupByActivityIDSubFields4Level() As Integer
        Get
            Return mGroupByActivityIDSubFields4Level
        End Get
        Set(ByVal Value As Integer)
            mGroupByActivityIDSubFields4Level = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the level properties above, these flags are saved and loaded.
    ''' </summary>
    Public Property GroupByActivityIDSubFields1() As Boolean
        Get
            Return mGroupByActivityIDSubFields1
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields1 = Value
        End Set
    End Property
    Public Property GroupByActivityIDSubFields2() As Boolean
        Get
            Return mGroupByActivityIDSubFields2
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to False stops sub-fields 3 and 4 from receiving new IDs, even when flag 4
    ''' stays True.
    ''' </summary>
    Public Property GroupByActivityIDSubFields3() As Boolean
        Get
            Return mGroupByActivityIDSubFields3
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields3 = Value
        End Set
    End Property
    Public Property GroupByActivityIDSubFields4() As Boolean
        Get
            Return mGroupByActivityIDSubFields4
        End Get
        Set(ByVal Value As Boolean)
            mGroupByActivityIDSubFields4 = Value
        End Set
    End Property

    ''' <summary>
    ''' On save, this flag decides whether the character count or 0 is written.
    ''' </summary>
    Public Property GroupByDescription() As Boolean
        Get
            Return mGroupByDescription
        End Get
        Set(ByVal Value As Boolean)
            mGroupByDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' With description grouping on, a count of 0 or less is saved as is. LoadSettings then reads
    ''' it as grouping off, so "on with 0" comes back as off with 0.
    ''' </summary>
    Public Property GroupDescriptionCharacters() As Integer
        Get
            Return mGroupDescriptionCharacters
        End Get
        Set(ByVal Value As Integer)
            mGroupDescriptionCharacters = Value
        End Set
    End Property
    ''' <summary>
    ''' The description grouping level is not persisted; it is stored only for callers.
    ''' </summary>
    Public Property GroupDescriptionLevel() As Integer
        Get
            Return mGroupDescriptionLevel
        End Get
        Set(ByVal Value As Integer)
            mGroupDescriptionLevel = Value
        End Set
    End Property
    ''' <summary>
    ''' Code grouping flags and levels exist only on the instance; a new map starts every code
    ''' ungrouped at level 0.
    ''' </summary>
    Public Property GroupByCode1() As Boolean
        Get
            Return mGroupByCode1
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode1 = Value
        End Set
    End Property
    Public Property GroupCode1Level() As Integer
        Get
            Return mGroupCode1Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode1Level = Value
        End Set
    End Property
    Public Property GroupByCode2() As Boolean
        Get
            Return mGroupByCode2
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode2 = Value
        End Set
    End Property
    Public Property GroupCode2Level() As Integer
        Get
            Return mGroupCode2Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode2Level = Value
        End Set
    End Property
    Public Property GroupByCode3() As Boolean
        Get
            Return mGroupByCode3
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode3 = Value
        End Set
    End Property
    Public Property GroupCode3Level() As Integer
        Get
            Return mGroupCode3Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode3Level = Value
        End Set
    End Property
    Public Property GroupByCode4() As Boolean
        Get
            Return mGroupByCode4
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode4 = Value
        End Set
    End Property
    Public Property GroupCode4Level() As Integer
        Get
            Return mGroupCode4Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode4Level = Value
        End Set
    End Property
    Public Property GroupByCode5() As Boolean
        Get
            Return mGroupByCode5
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode5 = Value
        End Set
    End Property
    Public Property GroupCode5Level() As Integer
        Get
            Return mGroupCode5Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode5Level = Value
        End Set
    End Property
    Public Property GroupByCode6() As Boolean
        Get
            Return mGroupByCode6
        End Get
        Set(ByVal Value As Boolean)
            mGroupByCode6 = Value
        End Set
    End Property
    Public Property GroupCode6Level() As Integer
        Get
            Return mGroupCode6Level
        End Get
        Set(ByVal Value As Integer)
            mGroupCode6Level = Value
        End Set
    End Property
    ''' <summary>
    ''' This is persisted by SaveSettings. The record setter reads it on each assignment, so
    ''' renaming it between records changes which element later records supply.
    ''' </summary>
    Public Property Code1Name() As String
        Get
            Return mCode1Name
        End Get
        Set(ByVal Value As String)
            mCode1Name = Value
        End Set
    End Property
    ''' <summary>
    ''' A value set here lasts only until the next record assignment, which clears all code values
    ''' before reading.
    ''' </summary>
    Public Property Code1Value() As String
        Get
            Return mCode1Value
        End Get
        Set(ByVal Value As String)
            mCode1Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class fills the description; it holds only what a caller assigns.
    ''' </summary>
    Public Property Code1Description() As String
        Get
            Return mCode1Description
        End Get
        Set(ByVal Value As String)
            mCode1Description = Value
        End Set
    End Property

    ''' <summary>
    ''' Codes 2 to 6 follow the same name, value and description rules as code 1.
    ''' </summary>
    Public Property Code2Name() As String
        Get
            Return mCode2Name
        End Get
        Set(ByVal Value As String)
            mCode2Name = Value
        End Set
    End Property
    Public Property Code2Value() As String
        Get
            Return mCode2Value
        End Get
        Set(ByVal Value As String)
            mCode2Value = Value
        End Set
    End Property
    Public Property Code2Description() As String
        Get
            Return mCode2Description
        End Get
        Set(ByVal Value As String)
            mCode2Description = Value
        End Set
    End Property

    Public Property Code3Name() As String
        Get
            Return mCode3Name
        End Get
        Set(ByVal Value As String)
            mCode3Name = Value
        End Set
    End Property
    Public Property Code3Value() As String
        Get
            Return mCode3Value
        End Get
        Set(ByVal Value As String)
            mCode3Value = Value
        End Set
    End Property
    Public Property Code3Description() As String
        Get
            Return mCode3Description
        End Get
        Set(ByVal Value As String)
            mCode3Description = Value
        End Set
    End Property

    Public Property Code4Name() As String
        Get
            Return mCode4Name
        End Get
        Set(ByVal Value As String)
            mCode4Name = Value
        End Set
    End Property
    Public Property Code4Value() As String
        Get
            Return mCode4Value
        End Get
        Set(ByVal Value As String)
            mCode4Value = Value
        End Set
    End Property
    Public Property Code4Description() As String
        Get
            Return mCode4Description
        End Get
        Set(ByVal Value As String)
            mCode4Description = Value
        End Set
    End Property

    Public Property Code5Name() As String
        Get
            Return mCode5Name
        End Get
        Set(ByVal Value As String)
            mCode5Name = Value
        End Set
    End Property
    Public Property Code5Value() As String
        Get
            Return mCode5Value
        End Get
        Set(ByVal Value As String)
            mCode5Value = Value
        End Set
    End Property
    Public Property Code5Description() As String
        Get
            Return mCode5Description
        End Get
        Set(ByVal Value As String)
            mCode5Description = Value
        End Set
    End Property

    Public Property Code6Name() As String
        Get
            Return mCode6Name
        End Get
        Set(ByVal Value As String)
            mCode6Name = Value
        End Set
    End Property
    Public Property Code6Value() As String
        Get
            Return mCode6Value
        End Get
        Set(ByVal Value As String)
            mCode6Value = Value
        End Set
    End Property
    Public Property Code6Description() As String
        Get
            Return mCode6Description
        End Get
        Set(ByVal Value As String)
            mCode6Description = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a record parses it straight away into ID, description, dates, durations and code
    ''' values; the getters then report that record. A missing element is handled differently per
    ''' field: ID and description keep the previous record's values, durations become 0, and code
    ''' values become "".
    ''' </summary>
    Public WriteOnly Property P3XmlActivityRec() As Xml.Linq.XElement

        Set(ByVal value As Xml.Linq.XElement)
            ' Any exception that escapes the inner parsing shows one message box for the failing
            ' record. Fields parsed before the failure keep their new values; the rest keep the
            ' previous record's.
            Try
                ' Every lookup below uses Element, which finds the first direct child with that
                ' name, so nested elements are not found. A configured name that is not a valid
                ' XML name throws while converting to XName and ends in the message box.
                mP3XmlRec = value
                Dim xmlElement As Xml.Linq.XElement
                ' With an empty ID name, neither the ID nor the sub-fields change for this record.
                If mActivityIDName <> "" Then
                    xmlElement = mP3XmlRec.Element(mActivityIDName)
                    If Not xmlElement Is Nothing Then
                        ' Value returns all the text inside the element, so an ID element with
                        ' child elements gives their joined text.
                        mP3ActivityID = xmlElement.Value
                        ' An empty ID leaves the sub-fields holding the previous record's ID.
                        If mP3ActivityID <> "" Then
                            ' When sub-fields are used, sub-fields 1 and 2 always receive the ID.
                            ' Sub-field 3 receives it only when grouping by sub-field 3, and
                            ' sub-field 4 only when grouping by both 3 and 4. The sub-field
                            ' objects come from LoadSettings, so they exist before any record is
                            ' assigned.
                            If mUseActivityIDSubFields Then
                                ' Sub-fields 1 and 2 are updated without any grouping test, so
                                ' their values always follow the latest non-empty ID while
                                ' forwarding is on.
                                mActivitySubField1.P3ActivityID = mP3ActivityID
                                mActivitySubField2.P3ActivityID = mP3ActivityID
                                If mGroupByActivityIDSubFields3 Then
                                    mActivitySubField3.P3ActivityID = mP3ActivityID
                                    If mGroupByActivityIDSubFields4 Then
                                        mActivitySubField4.P3ActivityID = mP3ActivityID
                                    End If
                                End If
                            End If

                        End If
                    End If
                End If
                ' The description uses the keep-previous rule: a missing element or an empty name
                ' leaves the last record's description in place.
                If mActivityDescriptionName <> "" Then
                    xmlElement = mP3XmlRec.Element(mActivityDescriptionName)
                    If Not xmlElement Is Nothing Then
                        mP3ActivityDescription = xmlElement.Value
                    End If
                End If

                ' Both date helpers also set StartIsActualDate and FinishIsActualDate for this
                ' record.
                mStart = P3XmlStartDate(mP3XmlRec)
                ' The finish is parsed whether or not a start was found; the two date functions do
                ' not depend on each other.
                mFinish = P3XmlFinishDate(mP3XmlRec)
                ' An empty name is treated the same as a missing element, so it resets the
                ' duration to 0 rather than keeping the previous one.
                xmlElement = If(mOriginalDurationName <> "", mP3XmlRec.Element(mOriginalDurationName), Nothing)
                ' DurationString and valueLength are shared by both duration blocks; each block
                ' assigns them before use.
                Dim DurationString As String
                Dim valueLength As Integer
                If Not xmlElement Is Nothing Then
                    DurationString = xmlElement.Value
                    ' An empty duration element leaves the previous record's value in place; only
                    ' a missing element resets the duration to 0.
                    If DurationString <> "" Then
                        ' A plain number such as "5.5" is converted directly, giving 5.5.
                        If IsNumeric(DurationString) Then
                            ' Assigning a string to a Single relies on implicit conversion, which
                            ' the IsNumeric test above guards.
                            mOriginalDuration = DurationString
                        Else
                            ' Non-numeric text of three or more characters has its last character
                            ' dropped and is retried, so "12d" gives 12. Shorter text, or text
                            ' still non-numeric after the trim, is only reported to the debug
                            ' output, and the previous value stays.
                            valueLength = DurationString.Length
                            ' The length test separates two cases. "10d" has length 3, is trimmed
                            ' to "10" and gives 10. "5d" has length 2, is not retried, and keeps
                            ' the previous value.
                            If valueLength > 2 Then
                                ' Only one character is removed, so "10dy" becomes "10d", which is
                                ' still not numeric and is reported.
                                DurationString = Left(DurationString, valueLength - 1)
                                If IsNumeric(DurationString) Then
                                    mOriginalDuration = DurationString
                                Else
                                    Debug.Print("cP3ImportMap.P3xmlRec - Invalid Original Duration")
                                End If
                            Else
                                Debug.Print("cP3ImportMap.P3xmlRec - Invalid Original Duration")
                            End If
                        End If
                    End If
                Else
                    ' A missing element means no duration, so 0 is stored rather than the previous
                    ' record's value.
                    mOriginalDuration = 0
                End If
                ' The remaining duration is parsed separately, so an error in the original
                ' duration does not affect it.
                xmlElement = If(mRemainingDurationName <> "", mP3XmlRec.Element(mRemainingDurationName), Nothing)
                If Not xmlElement Is Nothing Then
                    DurationString = xmlElement.Value
                    If DurationString <> "" Then
                        ' The same conversion rules apply here as for the original duration.
                        If IsNumeric(DurationString) Then
                            mRemainingDuration = DurationString
                        Else
                            valueLength = DurationString.Length
                            ' With the same length rule, "3w" keeps the previous value, while
                            ' "30w" is trimmed to "30" and gives 30.
                            If valueLength > 2 Then
                                DurationString = Left(DurationString, valueLength - 1)
                                If IsNumeric(DurationString) Then
                                    mRemainingDuration = DurationString
                                Else
                                    Debug.Print("cP3ImportMap.P3xmlRec - Invalid Remaining Duration")
                                End If
                            Else
                                Debug.Print("cP3ImportMap.P3xmlRec - Invalid Remaining Duration")
                            End If

                        End If
                    End If
                Else
                    ' As with the original duration, only a missing element or empty name resets
                    ' this to 0.
                    mRemainingDuration = 0
                End If

                ' Failures while reading codes are swallowed here, so they never raise the
                ' record-level message box. The dates and durations above are already set by this
                ' point.
                Try
                    ' Code values are cleared first, so a record lacking a code element reports ""
                    ' rather than the previous record's code.
                    mCode1Value = ""
                    mCode2Value = ""
                    mCode3Value = ""
                    mCode4Value = ""
                    mCode5Value = ""
                    mCode6Value = ""

                    ' Each code is looked up only when its name is set. Codes with empty names
                    ' keep the "" assigned just above.
                    If mCode1Name <> "" Then
                        xmlElement = mP3XmlRec.Element(mCode1Name)
                        If Not xmlElement Is Nothing Then
                            mCode1Value = xmlElement.Value
                        End If
                    End If
                    If mCode2Name <> "" Then
                        xmlElement = mP3XmlRec.Element(mCode2Name)
                        If Not xmlElement Is Nothing Then
                            mCode2Value = xmlElement.Value
                        End If
                    End If
                    If mCode3Name <> "" Then
                        xmlElement = mP3XmlRec.Element(mCode3Name)
                        If Not xmlElement Is Nothing Then
                            mCode3Value = xmlElement.Value
                        End If
                    End If
                    If mCode4Name <> "" Then
                        xmlElement = mP3XmlRec.Element(mCode4Name)
                        If Not xmlElement Is Nothing Then
                            mCode4Value = xmlElement.Value
                        End If
                    End If
                    If mCode5Name <> "" Then
                        xmlElement = mP3XmlRec.Element(mCode5Name)
                        If Not xmlElement Is Nothing Then
                            mCode5Value = xmlElement.Value
                        End If
                    End If
                    If mCode6Name <> "" Then
                        xmlElement = mP3XmlRec.Element(mCode6Name)
                        If Not xmlElement Is Nothing Then
                            mCode6Value = xmlElement.Value
                        End If
                    End If
                Catch ex As Exception

                End Try
            Catch ex As Exception
                ' The exception is handled here, so the caller sees the assignment complete. The
                ' message box is modal, so an import loop pauses at each record that throws.
                MsgBox("P3 Record Import Error: " & vbCr & ex.Message, MsgBoxStyle.Information)
            End Try
        End Set


    End Property


    ''' <summary>
    ''' Copies the current mapping and file choices into My.Settings. Nothing here calls
    ''' My.Settings.Save.
    ''' </summary>
    Public Sub SaveSettings()

        ' Each line copies one field into one My.Settings entry. LoadSettings must read the same
        ' entries back for the values to survive.
        With My.Settings
            ' The XML file names and locations are saved. The Dbf ones and the code and
            ' description grouping levels have no setting here.
            .P3ActivitiesLastXmlFileName = mP3ActivitiesLastXMLFileName
            .P3ActivitiesLastXMLFileLocation = mP3ActivitiesLastXMLFileLocation
            .P3ActivityIDName = mActivityIDName
            .P3ActivityDescriptionName = mActivityDescriptionName
            .P3OriginalDurationName = mOriginalDurationName
            .P3RemainingDurationName = mRemainingDurationName
            .P3EarlyStartName = mEarlyStartName
            .P3ActualStartName = mActualStartName
            .P3EarlyFinishName = mEarlyFinishName
            .P3ActualFinishName = mActualFinishName
            .P3Code1Name = mCode1Name
            .P3Code2Name = mCode2Name
            .P3Code3Name = mCode3Name
            .P3Code4Name = mCode4Name
            .P3Code5Name = mCode5Name
            .P3Code6Name = mCode6Name

            ' The group levels are stored as their enum values in slots 1 to 6.
            .P3GroupLevel1 = mGroupLevel1
            .P3GroupLevel2 = mGroupLevel2
            .P3GroupLevel3 = mGroupLevel3
            .P3GroupLevel4 = mGroupLevel4
            .P3GroupLevel5 = mGroupLevel5
            .P3GroupLevel6 = mGroupLevel6
            ' Description grouping is stored as a single number: the character count when on, 0
            ' when off. For example, on with 3 characters saves 3, while off saves 0 whatever the
            ' count.
            If mGroupByDescription Then
                .P3UseDescriptionFieldNCharactersForGrouping = mGroupDescriptionCharacters
            Else
                .P3UseDescriptionFieldNCharactersForGrouping = 0
            End If
            ' The ID mode and the sub-field flags are saved, so DalreliaActivityID behaves the
            ' same after a reload.
            .P3ActivityIDFromField = mActivityIDFromField
            .P3ActivityIDUseSubFields = mUseActivityIDSubFields
            .P3GroupByActivityIDSubFields1 = mGroupByActivityIDSubFields1
            .P3GroupByActivityIDSubFields2 = mGroupByActivityIDSubFields2
            .P3GroupByActivityIDSubFields3 = mGroupByActivityIDSubFields3
            .P3GroupByActivityIDSubFields4 = mGroupByActivityIDSubFields4
            ' Each sub-field object must be non-null here. LoadSettings creates them, and the
            ' ActivitySubField setters can replace them.
            .P3ActivityIDSubField1StartPos = mActivitySubField1.StartPos
            ' Only each sub-field's positions and level are saved; its current ID is not.
            .P3ActivityIDSubField1EndPos = mActivitySubField1.EndPos
            .P3ActivityIDSubField1GroupLevel = mActivitySubField1.Level
            .P3ActivityIDSubField2StartPos = mActivitySubField2.StartPos
            .P3ActivityIDSubField2EndPos = mActivitySubField2.EndPos
            .P3ActivityIDSubField2GroupLevel = mActivitySubField2.Level
            .P3ActivityIDSubField3StartPos = mActivitySubField3.StartPos
            .P3ActivityIDSubField3EndPos = mActivitySubField3.EndPos
            .P3ActivityIDSubField3GroupLevel = mActivitySubField3.Level
            .P3ActivityIDSubField4StartPos = mActivitySubField4.StartPos
            .P3ActivityIDSubField4EndPos = mActivitySubField4.EndPos
            .P3ActivityIDSubField4GroupLevel = mActivitySubField4.Level
            ' The successor settings follow, then the codes and calendars settings. Each one is
            ' mirrored in LoadSettings.
            .P3SuccessorsXMLDataLocation = mP3SuccessorsXMLDataLocation
            .P3SuccessorIncludeRelationships = mP3SuccessorIncludeRelationships
            .P3SuccessorsLastXmlFileName = mP3SuccessorsLastXMLFileName
            .P3SuccessorsLastXMLFileLocation = mP3SuccessorsLastXMLFileLocation
            .P3SuccessorActivityIDName = mP3SuccessorActivityIDName
            ' The field is spelled "Predecessors" and the setting "Predecessor"; they carry the
            ' same value, so a rename must keep this pairing.
            .P3SuccessorPredecessorActivityIDName = mP3SuccessorPredecessorsActivityIDName
            .P3SuccessorRecordName = mP3SuccessorRecordName
            .P3SuccessorRelationLagDaysName = mP3SuccessorRelationLagDaysName
            .P3SuccessorRelationTypeName = mP3SuccessorRelationTypeName
            .P3CodesXMLDataLocation = mP3CodesXMLDataLocation
            .P3CodeIncludeActivityCodes = mP3CodeIncludeActivityCodes
            .P3CodesLastXmlFileName = mP3CodesLastXMLFileName
            .P3CodesLastXmlFileLocation = mP3CodesLastXMLFileLocation
            .P3CodeActivityCodeDescriptionName = mP3CodeActivityCodeDescriptionName
            .P3CodeActivityCodeName = mP3CodeActivityCodeName
            .P3CodeActivityCodeValueName = mP3CodeActivityCodeValueName
            .P3CodeActivityIDName = mP3CodeActivityIDName
            .P3CodeRecordName = mP3CodeRecordName
            .P3CalendarsXMLDataLocation = mP3CalendarsXMLDataLocation
        End With
    End Sub
    ''' <summary>
    ''' The constructor calls this, and it can be called again. Either way it overwrites every
    ''' persisted field from My.Settings and discards unsaved changes to them.
    ''' </summary>
    Public Sub LoadSettings()
        With My.Settings
            ' The order of reads matches SaveSettings group by group, which makes an entry missing
            ' from either side easy to spot.
            mP3ActivitiesLastXMLFileName = .P3ActivitiesLastXmlFileName
            mP3ActivitiesLastXMLFileLocation = .P3ActivitiesLastXMLFileLocation
            mActivityIDName = .P3ActivityIDName
            mActivityDescriptionName = .P3ActivityDescriptionName
            mOriginalDurationName = .P3OriginalDurationName
            mRemainingDurationName = .P3RemainingDurationName
            mEarlyStartName = .P3EarlyStartName
            mActualStartName = .P3ActualStartName
            mEarlyFinishName = .P3EarlyFinishName
            mActualFinishName = .P3ActualFinishName

            mCode1Name = .P3Code1Name
            mCode2Name = .P3Code2Name
            mCode3Name = .P3Code3Name
            mCode4Name = .P3Code4Name
            mCode5Name = .P3Code5Name
            mCode6Name = .P3Code6Name

            ' Group levels come back as the enum values SaveSettings stored.
            mGroupLevel1 = .P3GroupLevel1
            mGroupLevel2 = .P3GroupLevel2
            mGroupLevel3 = .P3GroupLevel3
            mGroupLevel4 = .P3GroupLevel4
            mGroupLevel5 = .P3GroupLevel5
            mGroupLevel6 = .P3GroupLevel6
            ' This reverses the encoding in SaveSettings. Any positive count turns description
            ' grouping on with that count. Zero or less turns it off and sets the count to 0, so a
            ' count chosen while grouping was off is not restored.
            If .P3UseDescriptionFieldNCharactersForGrouping > 0 Then
                mGroupByDescription = True
                mGroupDescriptionCharacters = .P3UseDescriptionFieldNCharactersForGrouping
            Else
                mGroupByDescription = False
                mGroupDescriptionCharacters = 0
            End If
            ' The sub-field flags are restored before the objects are rebuilt. The record setter
            ' reads both, so both must be in place before the first record.
            mUseActivityIDSubFields = .P3ActivityIDUseSubFields
            mGroupByActivityIDSubFields1 = .P3GroupByActivityIDSubFields1
            mGroupByActivityIDSubFields2 = .P3GroupByActivityIDSubFields2
            mGroupByActivityIDSubFields3 = .P3GroupByActivityIDSubFields3
            mGroupByActivityIDSubFields4 = .P3GroupByActivityIDSubFields4
            ' The ID mode is restored here, so DalreliaActivityID works from the first read.
            mActivityIDFromField = .P3ActivityIDFromField
            ' Fresh instances replace any earlier ones, so a reference obtained earlier from
            ' ActivitySubField1 to 4 no longer belongs to this map. The instances must exist
            ' before the StartPos, EndPos and Level assignments below.
            mActivitySubField1 = New cP3ActivityIDSubField
            mActivitySubField2 = New cP3ActivityIDSubField
            mActivitySubField3 = New cP3ActivityIDSubField
            mActivitySubField4 = New cP3ActivityIDSubField
            ' Each sub-field gets its saved start position, end position and level, matching the
            ' three values SaveSettings writes per sub-field.
            mActivitySubField1.StartPos = .P3ActivityIDSubField1StartPos
            mActivitySubField1.EndPos = .P3ActivityIDSubField1EndPos
            mActivitySubField1.Level = .P3ActivityIDSubField1GroupLevel
            mActivitySubField2.StartPos = .P3ActivityIDSubField2StartPos
            mActivitySubField2.EndPos = .P3ActivityIDSubField2EndPos
            mActivitySubField2.Level = .P3ActivityIDSubField2GroupLevel
            mActivitySubField3.StartPos = .P3ActivityIDSubField3StartPos
            mActivitySubField3.EndPos = .P3ActivityIDSubField3EndPos
            mActivitySubField3.Level = .P3ActivityIDSubField3GroupLevel
            mActivitySubField4.StartPos = .P3ActivityIDSubField4StartPos
            mActivitySubField4.EndPos = .P3ActivityIDSubField4EndPos
            mActivitySubField4.Level = .P3ActivityIDSubField4GroupLevel

            ' The parentheses make no difference; this is the same property read as the lines
            ' below.
            mP3SuccessorsXMLDataLocation = .P3SuccessorsXMLDataLocation()
            mP3SuccessorIncludeRelationships = .P3SuccessorIncludeRelationships
            mP3SuccessorsLastXMLFileName = .P3SuccessorsLastXmlFileName
            mP3SuccessorsLastXMLFileLocation = .P3SuccessorsLastXMLFileLocation
            mP3SuccessorActivityIDName = .P3SuccessorActivityIDName
            mP3SuccessorPredecessorsActivityIDName = .P3SuccessorPredecessorActivityIDName
            mP3SuccessorRecordName = .P3SuccessorRecordName
            mP3SuccessorRelationLagDaysName = .P3SuccessorRelationLagDaysName
            mP3SuccessorRelationTypeName = .P3SuccessorRelationTypeName
            ' The code settings are restored as a block, after the successor settings.
            mP3CodesXMLDataLocation = .P3CodesXMLDataLocation
            mP3CodeIncludeActivityCodes = .P3CodeIncludeActivityCodes
            mP3CodesLastXMLFileName = .P3CodesLastXmlFileName
            mP3CodesLastXMLFileLocation = .P3CodesLastXmlFileLocation
            mP3CodeActivityCodeDescriptionName = .P3CodeActivityCodeDescriptionName
            mP3CodeActivityCodeName = .P3CodeActivityCodeName
            mP3CodeActivityCodeValueName = .P3CodeActivityCodeValueName
            mP3CodeActivityIDName = .P3CodeActivityIDName
            mP3CodeRecordName = .P3CodeRecordName
            mP3CalendarsXMLDataLocation = .P3CalendarsXMLDataLocation
        End With
    End Sub
    ''' <summary>
    ''' Holds the ID text of the last record whose ID element was present. Only the record setter
    ''' changes it.
    ''' </summary>
    Public ReadOnly Property P3ActivityID() As String
        Get
            Return mP3ActivityID
        End Get
    End Property
    ''' <summary>
    ''' Set directly or by assigning a record; Date.MaxValue means no start was found.
    ''' </summary>
    Public Property Start() As Date
        Get
            Return mStart
        End Get
        Set(ByVal Value As Date)
            mStart = Value
        End Set
    End Property
    ''' <summary>
    ''' Set directly or by assigning a record; Date.MinValue means no finish was found.
    ''' </summary>
    Public Property Finish() As Date
        Get
            If mFinish.Month = 7 And mFinish.Day = 18 And mFinish.Year = 29 Then
                Debug.Print("Help date")
            End If
            Return mFinish
        End Get
        Set(ByVal Value As Date)
            mFinish = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the start date for one record: the actual start if usable, else the early start,
    ''' else Date.MaxValue. It reads any element passed in, not only mP3XmlRec, and sets
    ''' StartIsActualDate on each call.
    ''' </summary>
    Public Function P3XmlStartDate(ByVal pXMLRec As Xml.Linq.XElement) As Date


        ' Every branch below assigns DateValue before the Return, so the Date default of 1 January
        ' 0001 is never returned by omission.
        Dim DateValue As Date
        ' DateString starts as "" because the early-start fallback tests it to tell a missing or
        ' empty actual start from an unparsable one.
        Dim DateString As String = ""

        Try
            ' The flag is reset first so it describes only this record. It becomes True only when
            ' the date came from the actual-start field; early-start dates leave it False. Because
            ' this public function sets the flag, any caller of it changes StartIsActualDate as a
            ' side effect.
            mStartIsActualDate = False
            ' The whole lookup sits inside this branch, including the early-start fallback below.
            ' With no actual-start field name configured, the method returns Date.MaxValue without
            ' reading the early start.
            If mActualStartName <> "" Then
                Dim xmlElement As Xml.Linq.XElement
                xmlElement = pXMLRec.Element(mActualStartName)
                If Not xmlElement Is Nothing Then
                    DateString = xmlElement.Value
                    If DateString <> "" Then
                        If IsDate(DateString) Then
                            ' IsDate and CDate use the current culture, so "03/04/2021" can be 3
                            ' April or 4 March depending on the machine.
                            DateValue = CDate(DateString)
                            mStartIsActualDate = True
                        Else
                            ' A plain number is taken as an OLE Automation date. The whole part
                            ' counts days from 30 Dec 1899 and the fraction is the time of day, so
                            ' 1.5 gives 31 Dec 1899 12:00. FromOADate throws for values outside
                            ' its range, which lands in the Catch below.
                            If IsNumeric(DateString) Then
                                ' For example, "44000" is taken as day 44000 after 30 Dec 1899 and
                                ' sets the actual flag, just like a text date.
                                Dim OADate As Double = CDbl(DateString)
                                DateValue = Date.FromOADate(OADate)
                                mStartIsActualDate = True
                            Else
                                ' For text containing a space, only the part before the first
                                ' space is retried, which drops a trailing time or note. Text with
                                ' no space that is not a date gives the sentinel.
                                DateString = Trim(DateString)
                                ' InStr counts from 1, so SpacePos - 1 is the length of the first
                                ' word. "12/05/21 approx" has its space at 9 and is cut to the 8
                                ' characters "12/05/21".
                                Dim SpacePos As Integer = InStr(DateString, " ")
                                If SpacePos > 0 Then
                                    DateString = Left(DateString, SpacePos - 1)
                                    If IsDate(DateString) Then
                                        DateValue = CDate(DateString)
                                        mStartIsActualDate = True
                                    Else
                                        ' A first word that is not a date gives Date.MaxValue.
                                        ' DateString is not empty here, so the early start is
                                        ' skipped.
                                        DateValue = Date.MaxValue
                                    End If
                                Else
                                    DateValue = Date.MaxValue
                                End If
                            End If
                        End If
                    End If
                End If
                ' The early-start field is read only when the actual-start element was missing or
                ' empty. An actual value that is present but cannot be parsed leaves DateString
                ' non-empty, so the result stays Date.MaxValue and the early start is never
                ' consulted.
                If DateString = "" Then
                    ' Example: an empty actual start and an early start of "01/02/2021" give that
                    ' early date, with StartIsActualDate still False.
                    If mEarlyStartName <> "" Then

                        ' xmlElement is reused here and now refers to the early-start element.
                        xmlElement = pXMLRec.Element(mEarlyStartName)
                        If Not xmlElement Is Nothing Then
                            DateString = xmlElement.Value
                            If DateString <> "" Then
                                If IsDate(DateString) Then
                                    DateValue = CDate(DateString)
                                Else
                                    ' A numeric early start uses the same OLE Automation
                                    ' conversion as the actual start above.
                                    If IsNumeric(DateString) Then
                                        Dim OADate As Double = CDbl(DateString)
                                        DateValue = Date.FromOADate(OADate)
                                    Else
                                        DateString = Trim(DateString)
                                        Dim SpacePos As Integer = InStr(DateString, " ")
                                        If SpacePos > 0 Then
                                            DateString = Left(DateString, SpacePos - 1)
                                            If IsDate(DateString) Then
                                                DateValue = CDate(DateString)
                                            Else
                                                DateValue = Date.MaxValue
                                            End If
                                        Else
                                            ' Length is taken after Trim, so surrounding spaces do
                                            ' not shift the character that is removed.
                                            Dim Length As Integer = DateString.Length
                                            ' Within this function, only the early-start branch
                                            ' strips a trailing "A" or "P". The last character is
                                            ' removed and the rest is retested, so "15-Mar-21A"
                                            ' becomes "15-Mar-21".
                                            If Right(DateString, 1) = "A" Or Right(DateString, 1) = "P" Then
                                                DateString = Left(DateString, Length - 1)
                                                If IsDate(DateString) Then
                                                    DateValue = CDate(DateString)
                                                Else
                                                    DateValue = Date.MaxValue
                                                End If

                                            Else
                                                DateValue = Date.MaxValue
                                            End If

                                        End If
                                    End If
                                End If

                            Else
                                ' An empty early element, a missing early element or an empty
                                ' early name each give Date.MaxValue.
                                DateValue = Date.MaxValue
                            End If
                        Else
                            DateValue = Date.MaxValue
                        End If
                    Else
                        DateValue = Date.MaxValue
                    End If
                End If

            Else
                ' Date.MaxValue marks "no start found". The finish uses Date.MinValue for the same
                ' purpose, so callers must test each date against its own sentinel.
                DateValue = Date.MaxValue
            End If
            ' Returning inside the Try means the Catch runs only when a conversion above throws.
            Return DateValue
        Catch ex As Exception

            ' This is reached when a conversion above throws, for example FromOADate out of range.
            ' The first space-separated word is then converted implicitly to Date when it is a
            ' date; otherwise the sentinel is returned.
            If DateString = "" Then Return Date.MaxValue
            ' DateString holds the text being converted when the exception occurred. "9999999" is
            ' numeric but outside FromOADate's range, has no space and is not a date, so it gives
            ' Date.MaxValue. mStartIsActualDate stays False, because each True follows a
            ' successful conversion.
            Dim DateStrings As String() = Split(DateString, " ", 2)
            If DateStrings.Length > 0 AndAlso IsDate(DateStrings(0)) Then
                ' The assignment converts the string to Date implicitly with the current culture.
                DateValue = DateStrings(0)
                Return DateValue
            Else
                Return Date.MaxValue
            End If
        End Try
    End Function
    ''' <summary>
    ''' True only when the last parsed start came from the actual-start field.
    ''' </summary>
    Public Property StartIsActualDate() As Boolean
        Get
            Return mStartIsActualDate
        End Get
        Set(ByVal Value As Boolean)
            ' A value set here is replaced by the next call to P3XmlStartDate, including the one
            ' made by the record setter.
            mStartIsActualDate = Value
        End Set
    End Property
    ''' <summary>
    ''' True only when the last parsed finish came from the actual-finish field through a direct,
    ''' numeric or first-word parse.
    ''' </summary>
    Public Property FinishIsActualDate() As Boolean
        Get
            Return mFinishIsActualDate
        End Get
        Set(ByVal Value As Boolean)
            ' This flag is also reset by the next P3XmlFinishDate call.
            mFinishIsActualDate = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the finish counterpart of P3XmlStartDate: actual finish first, early finish as the
    ''' fallback, and Date.MinValue when nothing usable is found. It sets FinishIsActualDate as a
    ''' side effect.
    ''' </summary>
    Public Function P3XmlFinishDate(ByVal pXMLRec As Xml.Linq.XElement) As Date
        Dim DateValue As Date
        Dim DateString As String = ""
        ' OADate is declared once here and shared by the actual and early branches, unlike the
        ' start function, which declares it in each branch.
        Dim OADate As Double
        Try
            ' The flag is reset first, so a call that finds no actual finish always reports False.
            mFinishIsActualDate = False
            ' DateValue starts at Date.MinValue so every path that finds nothing returns the
            ' finish sentinel.
            DateValue = Date.MinValue
            If mActualFinishName <> "" Then
                Dim xmlElement As Xml.Linq.XElement
                ' As for the start date, only a direct child of pXMLRec is read.
                xmlElement = pXMLRec.Element(mActualFinishName)
                If Not xmlElement Is Nothing Then
                    DateString = xmlElement.Value
                    If DateString <> "" Then
                        If IsDate(DateString) Then
                            ' The culture rule for IsDate and CDate applies here too.
                            DateValue = CDate(DateString)
                            mFinishIsActualDate = True
                        Else
                            ' A numeric actual finish counts as actual, just like a direct date
                            ' parse.
                            If IsNumeric(DateString) Then
                                OADate = CDbl(DateString)
                                DateValue = Date.FromOADate(OADate)
                                mFinishIsActualDate = True
                            Else
                                ' For example, "20/06/21 est" is trimmed and cut at its first
                                ' space to "20/06/21". When that parses, the finish counts as
                                ' actual.
                                DateString = Trim(DateString)
                                Dim SpacePos As Integer = InStr(DateString, " ")
                                If SpacePos > 0 Then
                                    DateString = Left(DateString, SpacePos - 1)
                                    If IsDate(DateString) Then
                                        DateValue = CDate(DateString)
                                        mFinishIsActualDate = True
                                    Else
                                        DateValue = Date.MinValue
                                    End If
                                Else
                                    Dim Length As Integer = DateString.Length
                                    ' Here the trailing "A"/"P" strip applies to the actual-finish
                                    ' field; the early-finish branch below does not have it. A
                                    ' date recovered this way leaves mFinishIsActualDate False.
                                    If Right(DateString, 1) = "A" Or Right(DateString, 1) = "P" Then
                                        ' "20/06/21P" has 9 characters, so Left keeps 8 and gives
                                        ' "20/06/21".
                                        DateString = Left(DateString, Length - 1)
                                        If IsDate(DateString) Then
                                            DateValue = CDate(DateString)
                                        Else
                                            ' If the text is still not a date after the trim, the
                                            ' result is Date.MinValue, and DateString is
                                            ' non-empty, so the early finish is not read.
                                            DateValue = Date.MinValue
                                        End If

                                    Else
                                        DateValue = Date.MinValue
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If

                ' The finish follows the same rule as the start. The early finish is read only
                ' when the actual-finish value was missing or empty, and only when an
                ' actual-finish field name is configured.
                If DateString = "" Then
                    ' In this branch "20/06/21P" is not retried and gives Date.MinValue, while the
                    ' same text in the actual-finish field yields a date.
                    If mEarlyFinishName <> "" Then
                        xmlElement = pXMLRec.Element(mEarlyFinishName)
                        If Not xmlElement Is Nothing Then
                            DateString = xmlElement.Value
                            If DateString <> "" Then
                                If IsDate(DateString) Then
                                    DateValue = CDate(DateString)
                                Else
                                    If IsNumeric(DateString) Then
                                        ' The same OLE Automation conversion is used; out-of-range
                                        ' numbers throw into the Catch.
                                        OADate = CDbl(DateString)
                                        DateValue = Date.FromOADate(OADate)
                                    Else
                                        DateString = Trim(DateString)
                                        Dim SpacePos As Integer = InStr(DateString, " ")
                                        If SpacePos > 0 Then
                                            DateString = Left(DateString, SpacePos - 1)
                                            If IsDate(DateString) Then
                                                DateValue = CDate(DateString)
                                            Else
                                                DateValue = Date.MinValue
                                            End If
                                        Else
                                            ' Early-finish text with no space and not a date gives
                                            ' the finish sentinel directly.
                                            DateValue = Date.MinValue
                                        End If
                                    End If
                                End If

                            Else
                                ' An empty early element, a missing one or an empty early name all
                                ' give Date.MinValue.
                                DateValue = Date.MinValue
                            End If
                        Else
                            DateValue = Date.MinValue
                        End If
                    Else
                        DateValue = Date.MinValue
                    End If
                End If


            Else
                DateValue = Date.MinValue
            End If
            If mFinish.Month = 7 And mFinish.Day = 18 And mFinish.Year = 29 Then
                Debug.Print("Help date")
            End If

            ' The flag set above tells the caller whether this result came from the actual field.
            Return DateValue
        Catch ex As Exception

            ' This is the same fallback as for the start date, but with an explicit CDate.
            If DateString = "" Then Return Date.MinValue
            ' The same first-word recovery is used as for the start; text with no leading date
            ' gives Date.MinValue.
            Dim DateStrings As String() = Split(DateString, " ", 2)
            If DateStrings.Length > 0 AndAlso IsDate(DateStrings(0)) Then
                If mFinish.Month = 7 And mFinish.Day = 18 And mFinish.Year = 29 Then
                    Debug.Print("Help date")
                End If

                ' An explicit CDate is used here, with the same culture rules as the implicit
                ' conversion in the start function.
                Return CDate(DateStrings(0))
            Else
                Return Date.MinValue
            End If
        End Try
    End Function

    ''' <summary>
    ''' The Dbf names and locations are kept only in this instance and are combined by the
    ''' DbfFilePath properties.
    ''' </summary>
    Public Property P3ActivitiesLastDbfFileName() As String
        Get
            Return mP3ActivitiesLastDbfFileName
        End Get
        Set(ByVal Value As String)
            mP3ActivitiesLastDbfFileName = Value
        End Set
    End Property
    Public Property P3ActivitiesLastDbfFileLocation() As String
        Get
            Return mP3ActivitiesLastDbfFileLocation
        End Get
        Set(ByVal Value As String)
            mP3ActivitiesLastDbfFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Joins location and name with one backslash, so "C:\Data" and "acts.dbf" give
    ''' "C:\Data\acts.dbf". A location already ending in "\" gives a doubled separator, and two
    ''' empty values give "\".
    ''' </summary>
    Public ReadOnly Property P3ActivitysLastDbfFilePath() As String
        Get
            Return mP3ActivitiesLastDbfFileLocation & "\" & mP3ActivitiesLastDbfFileName
        End Get
    End Property
    Public Property P3SuccessorsLastDbfFileName() As String
        Get
            Return mP3SuccessorsLastDbfFileName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorsLastDbfFileName = Value
        End Set
    End Property
    Public Property P3SuccessorsLastDbfFileLocation() As String
        Get
            Return mP3SuccessorsLastDbfFileLocation
        End Get
        Set(ByVal Value As String)
            mP3SuccessorsLastDbfFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Same joining rule as P3ActivitysLastDbfFilePath.
    ''' </summary>
    Public ReadOnly Property P3SuccessorsLastDbfFilePath() As String
        Get
            Return mP3SuccessorsLastDbfFileLocation & "\" & mP3SuccessorsLastDbfFileName
        End Get
    End Property
    ''' <summary>
    ''' The data-location values round-trip through SaveSettings and LoadSettings unchanged.
    ''' </summary>
    Public Property P3SuccessorsXMLDataLocation() As DalreliaGeneral.eP6XMLDataLocation
        Get
            Return mP3SuccessorsXMLDataLocation
        End Get
        Set(ByVal Value As DalreliaGeneral.eP6XMLDataLocation)
            mP3SuccessorsXMLDataLocation = Value
        End Set
    End Property
    Public Property P3CodesXMLDataLocation() As DalreliaGeneral.eP6XMLDataLocation
        Get
            Return mP3CodesXMLDataLocation
        End Get
        Set(ByVal Value As DalreliaGeneral.eP6XMLDataLocation)
            mP3CodesXMLDataLocation = Value
        End Set
    End Property
    Public Property P3CalendarsXMLDataLocation() As DalreliaGeneral.eP6XMLDataLocation
        Get
            Return mP3CalendarsXMLDataLocation
        End Get
        Set(ByVal Value As DalreliaGeneral.eP6XMLDataLocation)
            mP3CalendarsXMLDataLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' This name is saved and loaded with its location, and P3ActivitysLastXMLFilePath joins the
    ''' two.
    ''' </summary>
    Public Property P3ActivitiesLastXMLFileName() As String
        Get
            Return mP3ActivitiesLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP3ActivitiesLastXMLFileName = Value
        End Set
    End Property
    Public Property P3ActivitiesLastXMLFileLocation() As String
        Get
            Return mP3ActivitiesLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP3ActivitiesLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Same joining rule as P3ActivitysLastDbfFilePath.
    ''' </summary>
    Public ReadOnly Property P3ActivitysLastXMLFilePath() As String
        Get
            Return mP3ActivitiesLastXMLFileLocation & "\" & mP3ActivitiesLastXMLFileName
        End Get
    End Property
    ''' <summary>
    ''' The successor file name pairs with P3SuccessorsLastXMLFileLocation in
    ''' P3SuccessorsLastXMLFilePath.
    ''' </summary>
    Public Property P3SuccessorsLastXMLFileName() As String
        Get
            Return mP3SuccessorsLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorsLastXMLFileName = Value
        End Set
    End Property
    Public Property P3SuccessorsLastXMLFileLocation() As String
        Get
            Return mP3SuccessorsLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP3SuccessorsLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' Same joining rule as P3ActivitysLastDbfFilePath.
    ''' </summary>
    Public ReadOnly Property P3SuccessorsLastXMLFilePath() As String
        Get
            Return mP3SuccessorsLastXMLFileLocation & "\" & mP3SuccessorsLastXMLFileName
        End Get
    End Property
    ''' <summary>
    ''' The codes file name pairs with P3CodesLastXMLFileLocation, which is declared further down.
    ''' </summary>
    Public Property P3CodesLastXMLFileName() As String
        Get
            Return mP3CodesLastXMLFileName
        End Get
        Set(ByVal Value As String)
            mP3CodesLastXMLFileName = Value
        End Set
    End Property
    ''' <summary>
    ''' Same joining rule as P3ActivitysLastDbfFilePath.
    ''' </summary>
    Public ReadOnly Property P3CodesLastXMLFilePath() As String
        Get
            Return mP3CodesLastXMLFileLocation & "\" & mP3CodesLastXMLFileName
        End Get
    End Property
    ''' <summary>
    ''' The code element names below are persisted and only passed through this class for other
    ''' readers.
    ''' </summary>
    Public Property P3CodeRecordName() As String
        Get
            Return mP3CodeRecordName
        End Get
        Set(ByVal Value As String)
            mP3CodeRecordName = Value
        End Set
    End Property
    Public Property P3CodeActivityIDName() As String
        Get
            Return mP3CodeActivityIDName
        End Get
        Set(ByVal Value As String)
            mP3CodeActivityIDName = Value
        End Set
    End Property
    Public Property P3CodeActivityCodeName() As String
        Get
            Return mP3CodeActivityCodeName
        End Get
        Set(ByVal Value As String)
            mP3CodeActivityCodeName = Value
        End Set
    End Property
    Public Property P3CodeActivityCodeValueName() As String
        Get
            Return mP3CodeActivityCodeValueName
        End Get
        Set(ByVal Value As String)
            mP3CodeActivityCodeValueName = Value
        End Set
    End Property
    Public Property P3CodeActivityCodeDescriptionName() As String
        Get
            Return mP3CodeActivityCodeDescriptionName
        End Get
        Set(ByVal Value As String)
            mP3CodeActivityCodeDescriptionName = Value
        End Set
    End Property
    Public Property P3CodesLastXMLFileLocation() As String
        Get
            Return mP3CodesLastXMLFileLocation
        End Get
        Set(ByVal Value As String)
            mP3CodesLastXMLFileLocation = Value
        End Set
    End Property
    ''' <summary>
    ''' The successor element names are persisted and are not used in the activity parsing above.
    ''' </summary>
    Public Property P3SuccessorRecordName() As String
        Get
            Return mP3SuccessorRecordName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorRecordName = Value
        End Set
    End Property
    Public Property P3SuccessorPredecessorActivityIDName() As String
        Get
            Return mP3SuccessorPredecessorsActivityIDName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorPredecessorsActivityIDName = Value
        End Set
    End Property
    Public Property P3SuccessorActivityIDName() As String
        Get
            Return mP3SuccessorActivityIDName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorActivityIDName = Value
        End Set
    End Property
    Public Property P3SuccessorRelationTypeName() As String
        Get
            Return mP3SuccessorRelationTypeName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorRelationTypeName = Value
        End Set
    End Property
    Public Property P3SuccessorRelationLagDaysName() As String
        Get
            Return mP3SuccessorRelationLagDaysName
        End Get
        Set(ByVal Value As String)
            mP3SuccessorRelationLagDaysName = Value
        End Set
    End Property
    ''' <summary>
    ''' This flag is persisted together with the other successor settings.
    ''' </summary>
    Public Property P3SuccessorIncludeRelationships() As Boolean
        Get
            Return mP3SuccessorIncludeRelationships
        End Get
        Set(ByVal Value As Boolean)
            mP3SuccessorIncludeRelationships = Value
        End Set
    End Property
    ''' <summary>
    ''' This flag is persisted together with the other code settings.
    ''' </summary>
    Public Property P3CodeIncludeActivityCodes() As Boolean
        Get
            Return mP3CodeIncludeActivityCodes
        End Get
        Set(ByVal Value As Boolean)
            mP3CodeIncludeActivityCodes = Value
        End Set
    End Property
End Class
