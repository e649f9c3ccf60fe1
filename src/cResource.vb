' Models one schedulable resource of a project: its identity, category, calendar, availability
' window, cost settings and display options, plus the collection of its band and task assignments.
' A resource gets its data in one of three ways: from the constructor defaults, from .NET binary
' serialization (whose OnDeserializing and OnDeserialized hooks restore the project link and the
' non-serialized day collections), or from Load, which reads field by field the record Save
' writes. After Load the category and assignment links exist only as IDs and GUIDs, so
' ResetCategoryAfterFileLoad and ResetCollectionsAfterLoad must run once the project's categories
' and span are in place. ResetAssignedDays and ResetWorkedDays rebuild the per-day views from the
' assignments. PlannedValue turns the cost rate and interval into an amount for a band or a task.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

<Serializable()> Public Class cResource
    Implements iResource


#Region "Instance Variables"

    ''' <summary>
    ''' Numeric identity written by Save; cResourceAssignedDay records store it to find this
    ''' resource again through the project's Resources after a load, and an ID of 0 is not resolved
    ''' back. The constructor leaves it at 0.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Held only in memory: Save, Load and Clone never touch it.
    ''' </summary>
    Private mReferenceID As Integer
    Private mName As String
    Private mAccountNumber As String
    ''' <summary>
    ''' Stable identity. The constructor makes a new one, but Clone overwrites it with the source's
    ''' value, so a clone and its source share the same GUID.
    ''' </summary>
    Private mGUID As Guid
    Private mCategoryID As Long
    ''' <summary>
    ''' Key used by ResetCategoryAfterFileLoad to find the category object after Load; the Category
    ''' setter keeps it in step with mCategory.
    ''' </summary>
    Private mCategoryGUID As Guid
    Private mCategory As cResourceCategory
    Private mResourceType As DalreliaGeneral.eResourceType = DalreliaGeneral.eResourceType.Labor
    Private mResourceMessaging As DalreliaGeneral.eResourceMessaging = DalreliaGeneral.eResourceMessaging.None
    ''' <summary>
    ''' The threshold is saved and loaded. The over-threshold flag below is copied by Clone but is
    ''' not part of the Save record, so it starts as False after Load.
    ''' </summary>
    Private mDailyTotalWarningThreshold As Integer = 0
    Private mOverThreshold As Boolean = False

    ''' <summary>
    ''' The constructor takes the window from the project's start and end days when these exist;
    ''' otherwise both dates keep the default Date value.
    ''' </summary>
    Private mAvailableOn As Date
    Private mAvailableUntil As Date

    Private mPercentEffort As Single
    ''' <summary>
    ''' Selects which duration PlannedValue multiplies mCostRate by; any value it does not list
    ''' falls back to the flat rate.
    ''' </summary>
    Private mCostInterval As DalreliaGeneral.eResourceCostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkDay

    Private mCostRate As Single
    Private mFixedAmountPerDay As Single
    Private mFixedAmountPerDayUnits As DalreliaGeneral.eFixedWorkAmountUnits
    ''' <summary>
    ''' Record version found by Load; only its build number is consulted, to decide whether an end
    ''' marker follows the record.
    ''' </summary>
    Private mDalreliaVersionNumber As Version
    ''' <summary>
    ''' These totals are zeroed by ResetAssignedDays and ResetWorkedDays and otherwise set from
    ''' outside through their properties; none of them is saved.
    ''' </summary>
    Private mTotalDaysAssigned As Integer
    Private mTotalQuantityAssigned As Single
    Private mTotalDaysWorked As Integer
    Private mTotalQuantityWorked As Single
    Private mQuantityUnits As String
    Private mEmail As String
    Private mInitials As String
    Private mCalendarID As Integer
    Private mReferenceCalendarID As Integer

    ''' <summary>
    ''' Owning collection of this resource's band and task assignments. It is serialized with the
    ''' resource and written inside the Save record, and every assignment lookup and removal in this
    ''' class goes through it.
    ''' </summary>
    Private mResourceAssignments As colResourceAssignments

    <NonSerialized()> Private mAssignedBandNumbers() As Long
    <NonSerialized()> Private mAssignedTaskNumbers() As Long
    ''' <summary>
    ''' The day views are NonSerialized, so OnDeserialized recreates them empty. They must never be
    ''' Nothing, because ClearAssignments and both Reset methods call Clear on them.
    ''' </summary>
    <NonSerialized()> Private mAssignedDays As colResourceAssignedDays
    <NonSerialized()> Private mAssignedDates() As Date
    <NonSerialized()> Private mWorkedDays As colResourceAssignedDays
    <NonSerialized()> Private mWorkDates() As Date

    Private mFillColor As Color

    Private mViewResource As Boolean = True

    ' Hidden properties
    <NonSerialized()> Private mProject As cDalreliaProject

#End Region

#Region "Copy"

    ''' <summary>
    ''' Builds a copy attached to pProject. The constructor gives it fresh empty assignment and day
    ''' collections, then the lines below overwrite identity (including the GUID), category, type,
    ''' calendar, availability, cost and display settings. Fields not copied here keep the
    ''' constructor defaults; these include the quantity units, account number, and fixed amount per
    ''' day with its units. Assignments are not carried over.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As cResource
        Dim aRes As New cResource(pProject)
        With aRes
            .mID = mID
            .mName = mName
            .mInitials = mInitials
            .mGUID = mGUID
            .mCategoryID = mCategoryID
            .mCategoryGUID = mCategoryGUID
            .mCategory = mCategory
            .mResourceType = mResourceType
            .mResourceMessaging = mResourceMessaging
            .mCalendarID = mCalendarID
            .mReferenceCalendarID = mReferenceCalendarID
            .mEmail = mEmail
            .mDailyTotalWarningThreshold = mDailyTotalWarningThreshold
            .mOverThreshold = mOverThreshold

            .mAvailableOn = mAvailableOn
            .mAvailableUntil = mAvailableUntil

            .mPercentEffort = mPercentEffort
            .mCostInterval = mCostInterval

            .mCostRate = mCostRate
            .mFillColor = mFillColor
            .mViewResource = mViewResource

        End With
        Return aRes
    End Function

#End Region

#Region "Deserialize"

    ''' <summary>
    ''' Runs before the fields are restored. Because mProject is NonSerialized, the project link is
    ''' taken from the global CasProj, which must already point to the project being deserialized.
    ''' </summary>
    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserializing Resource")
        mProject = CasProj
    End Sub
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserialized cResource:" & mID.ToString & "-" & mName)

        ' Day views come back as Nothing after deserialization, so they are recreated to keep the
        ' non-null rule the rest of the class relies on.
        If mAssignedDays Is Nothing Then mAssignedDays = New colResourceAssignedDays
        If mWorkedDays Is Nothing Then mWorkedDays = New colResourceAssignedDays
        ' Values that came back empty get the constructor's defaults: a blue fill, and a fresh
        ' GUID when the restored one equals Guid.Empty.
        If mFillColor.IsEmpty Then mFillColor = Color.Blue
        If mGUID.ToString = Guid.Empty.ToString Then mGUID = Guid.NewGuid

    End Sub

#End Region

#Region "Save and Load"

    '*** Seems to be OK
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        ' Left at its default value; written in place of the category GUID when no category object
        ' is attached.
        Dim aGuid As Guid
        Try
            With pBF
                ' The field order from here to the end marker is the file format. Load reads the
                ' same fields in the same order, so any change must be made in both methods.
                .Write(CByte(eRecordType.recResource))
                SaveVersionNumber(pBF, Nothing)
                .Write(mID)
                SaveString(pBF, mName)

                .Write(mCategoryID)
                .Write(mGUID.ToByteArray)
                ' The category GUID is written only when the category object is set, while
                ' mCategoryID above is always written. A resource whose category was never
                ' resolved therefore saves its ID together with a default GUID.
                If mCategory Is Nothing Then
                    .Write(aGuid.ToByteArray)
                Else
                    .Write(mCategoryGUID.ToByteArray)
                End If
                .Write(CInt(mResourceType))
                .Write(mCalendarID)
                .Write(mReferenceCalendarID)
                SaveString(pBF, mInitials)
                SaveString(pBF, mEmail)

                .Write(CInt(mResourceMessaging))
                SaveString(pBF, mQuantityUnits)
                SaveString(pBF, mAccountNumber)
                .Write(mAvailableOn.ToBinary)
                .Write(mAvailableUntil.ToBinary)
                .Write(mPercentEffort)
                .Write(mCostRate)
                .Write(CInt(mCostInterval))
                .Write(mFixedAmountPerDay)

                .Write(CInt(mFixedAmountPerDayUnits))
                .Write(mDailyTotalWarningThreshold)

                ' When there is no assignment collection, an Int32 zero is written in place of its
                ' record.
                If Not mResourceAssignments Is Nothing Then
                    mResourceAssignments.Save(pBF)
                Else
                    .Write(0)
                End If
                ' Colour as a 32-bit ARGB value and visibility as one byte, then the end marker
                ' that Load checks for files of build 126 and later.
                .Write(mFillColor.ToArgb)
                .Write(mViewResource)
                .Write(CInt(eEndRecordType.recResource))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Resource:" & mName & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads one record written by Save, in the same order. The record carries its own version
    ''' (from build 132 on), and the 1048 trailer is read only when that version is build 126 or
    ''' later. The category is kept as its GUID and ID until ResetCategoryAfterFileLoad, and the
    ''' assignments as IDs until ResetCollectionsAfterLoad.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lByte As Byte
        Dim lEnd As Integer
        Try
            With pBF
                lByte = .ReadByte
                ' The type byte has already been consumed when this check fails, so the caller's
                ' stream is left one byte further on.
                If lByte <> eRecordType.recResource Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource - Invalid Record")
                    Return False
                End If
                ' With no project or no file version to go by, a version is always read from the
                ' stream.
                If pProject Is Nothing OrElse pProject.sLoadFileVersion Is Nothing Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                Else
                    mDalreliaVersionNumber = pProject.sLoadFileVersion
                End If
                mProject = pProject
                mID = .ReadInt64
                mName = LoadString(pBF)

                mCategoryID = .ReadInt64
                mGUID = New Guid(.ReadBytes(16))
                mCategoryGUID = New Guid(.ReadBytes(16))
                ' Int32 values are assigned straight to the enum fields here and below without a
                ' range check. An unexpected number then shows as Unknown in CostIntervalString or
                ' FixedAmountPerDayUnitsString.
                mResourceType = .ReadInt32
                mCalendarID = .ReadInt32
                mReferenceCalendarID = .ReadInt32
                mInitials = LoadString(pBF)
                mEmail = LoadString(pBF)

                mResourceMessaging = .ReadInt32
                mQuantityUnits = LoadString(pBF)
                mAccountNumber = LoadString(pBF)
                mAvailableOn = LoadDate(pBF)
                mAvailableUntil = LoadDate(pBF)
                mPercentEffort = .ReadSingle
                mCostRate = .ReadSingle
                mCostInterval = .ReadInt32
                mFixedAmountPerDay = .ReadSingle

                mFixedAmountPerDayUnits = .ReadInt32
                mDailyTotalWarningThreshold = .ReadInt32

                ' A fresh collection replaces whatever the resource held and reads its own record.
                ' If that fails, Load returns False with the fields above already overwritten.
                mResourceAssignments = New colResourceAssignments(pProject, Me)
                If Not mResourceAssignments.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource:" & mName & " - Invalid Resource Assignments Record")
                    Return False
                End If
                mFillColor = LoadColor(pBF)
                mViewResource = .ReadBoolean

                If mDalreliaVersionNumber.Build >= 126 Then
                    lEnd = .ReadInt32
                    If lEnd <> eEndRecordType.recResource Then
                        MsgBox("Error Reading Resource Record")
                        Return False
                    End If
                End If
            End With
            Return True
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cResource - " & ex.Message)
            Return False
        End Try
    End Function

    '*** Fix up any references that do not get restored in Binary Serialization
    '*** Call this after restoring the array from the file
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pBands As colBands, _
         ByVal pTasks As colTasks, Optional pResetAvailabilityToProjectStartEnd As Boolean = False)

        ' The span is read before the flag is tested, so pProject and its ProjSpan must be set
        ' even when availability is left alone.
        Dim aStart As Date = pProject.ProjSpan.SpanStart
        Dim aEnd As Date = pProject.ProjSpan.SpanEnd
        If pResetAvailabilityToProjectStartEnd Then SetAvailablity(aStart, aEnd)

        ' Delegates re-linking to the assignment collection; mResourceAssignments must exist,
        ' which both the constructor and Load ensure.
        mResourceAssignments.ResetCollectionsAfterLoad(pProject)

    End Sub
    ''' <summary>
    ''' Looks the category up by the GUID string read from the file. When it is found, the Category
    ''' setter refreshes mCategoryGUID and mCategoryID from that object, and the category is told
    ''' about this resource. When it is not found nothing changes: mCategory stays Nothing and the
    ''' loaded ID and GUID remain as they were.
    ''' </summary>
    Public Sub ResetCategoryAfterFileLoad(ByVal pCategories As colResourceCategories)
        Dim aRes As cResource = Me
        Dim aC As cResourceCategory = pCategories.Item(mCategoryGUID.ToString)
        If aC IsNot Nothing Then
            Category = aC
            aC.ResetResourceAfterFileLoad(aRes)
        End If
    End Sub

    '*** Call this from colBands:ReestStartsAfterLoad
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pBands As colBands, _
                ByVal pTasks As colTasks)
        '*** Nothing to Do

    End Sub

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Creates a resource with a new GUID, ID 0, category ID 1 and no category object, plus empty
    ''' assignment and day collections bound to pProject.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mID = 0
        mGUID = Guid.NewGuid
        mProject = pProject
        mResourceAssignments = New colResourceAssignments(mProject, Me)
        mAssignedDays = New colResourceAssignedDays
        mWorkedDays = New colResourceAssignedDays

        mName = "New Resource"
        mInitials = ""
        mEmail = ""
        ' Quantity units, cost interval, fixed amount and its units come from the application's
        ' resource settings.
        mQuantityUnits = SettingsResource.Default.ResourceDefaultDurationAssignmentQuantityUnits
        mCalendarID = 0
        mReferenceCalendarID = 0
        mResourceMessaging = DalreliaGeneral.eResourceMessaging.None

        mCategoryID = 1
        ' pProject may be Nothing; then, as when either boundary day is missing, the availability
        ' dates keep the default Date value.
        If Not mProject Is Nothing Then
            If Not mProject.ProjectStartDay Is Nothing Then
                mAvailableOn = mProject.ProjectStartDay.DayDate
            End If
            If Not mProject.ProjectEndDay Is Nothing Then
                mAvailableUntil = mProject.ProjectEndDay.DayDate
            End If
        End If
        mPercentEffort = 100
        mCostInterval = SettingsResource.Default.ResourceDefaultCostInterval
        mCostRate = 0
        mFixedAmountPerDay = SettingsResource.Default.ResourceDefaultFixedAmountPerDay
        mFixedAmountPerDayUnits = SettingsResource.Default.ResourceDefaultFixedAmountPerDayUnits
        mFillColor = Color.Blue
        ' New resources take the account number last used in the accounting settings.
        mAccountNumber = My.Settings.AccountingLastAccountNumber
    End Sub

#End Region

#Region "Properties"

    Public Property gID() As Guid
        Get
            Return mGUID
        End Get
        Set(ByVal value As Guid)
            mGUID = value
        End Set
    End Property
    Public ReadOnly Property globalID As String
        Get
            Return mGUID.ToString
        End Get
    End Property
    Public Property OverThresholdWarning() As Boolean
        Get
            Return mOverThreshold
        End Get
        Set(ByVal value As Boolean)
            mOverThreshold = value
        End Set
    End Property
    Public Property DailyTotalWarningThreshold() As Integer
        Get
            Return mDailyTotalWarningThreshold
        End Get
        Set(ByVal value As Integer)
            mDailyTotalWarningThreshold = value
        End Set
    End Property
    Public Property ResourceMessaging() As DalreliaGeneral.eResourceMessaging
        Get
            Return mResourceMessaging
        End Get
        Set(ByVal value As DalreliaGeneral.eResourceMessaging)
            mResourceMessaging = value
        End Set
    End Property
    Public Property ViewResource() As Boolean
        Get
            Return mViewResource
        End Get
        Set(ByVal value As Boolean)
            mViewResource = value
        End Set
    End Property
    ''' <summary>
    ''' Draws the text it is given, not mName, at pX and pY.
    ''' </summary>
    Public Sub DrawName(ByVal pG As Graphics, ByVal pText As String, ByVal pX As Single, ByVal pY As Single, ByVal pFont As Font, ByVal pBrush As SolidBrush)
        pG.DrawString(pText, pFont, pBrush, pX, pY)
    End Sub

#Region "ResourceAssignments"

    Public Property ResourceAssignments() As colResourceAssignments
        Get
            Return mResourceAssignments
        End Get
        Set(ByVal value As colResourceAssignments)
            mResourceAssignments = value
        End Set
    End Property


    Public Function ResourceAssignmentFor(ByVal pResource As cResource) As cResourceAssignment
        Return mResourceAssignments.ResourceAssignmentFor(pResource)
    End Function
    ''' <summary>
    ''' Nothing is ignored; otherwise the assignment goes straight into the collection, which
    ''' handles any duplicates on its own terms.
    ''' </summary>
    Public Sub ResourceAssignmentAdd(ByVal pResourceAssignment As cResourceAssignment)
        If pResourceAssignment Is Nothing Then Exit Sub
        mResourceAssignments.Add(pResourceAssignment)

    End Sub
    Public Sub ResourceAssignmentRemove(ByVal pResourceAssignment As cResourceAssignment)
        If pResourceAssignment Is Nothing Then Exit Sub
        mResourceAssignments.Remove(pResourceAssignment)
    End Sub

    ''' <summary>
    ''' Same effect as RemoveFromTask; Nothing is ignored.
    ''' </summary>
    Public Sub ResourceAssignmentRemove(ByVal pTask As cTask)
        If pTask Is Nothing Then Exit Sub
        mResourceAssignments.Remove(pTask)
    End Sub
    Public Sub ResourceAssignmentRemove(ByVal pBand As cBand)
        If pBand Is Nothing Then Exit Sub
        mResourceAssignments.Remove(pBand)
    End Sub

#End Region

    Public Property FillColor() As Color
        Get
            Return mFillColor
        End Get
        Set(ByVal Value As Color)
            mFillColor = Value
        End Set
    End Property

#Region "AssignedDays"

    Public ReadOnly Property AssignedDays() As colResourceAssignedDays
        Get
            Return mAssignedDays
        End Get
    End Property

    Public ReadOnly Property WorkedDays() As colResourceAssignedDays
        Get
            Return mWorkedDays
        End Get
    End Property
    ''' <summary>
    ''' Empties only the per-day views; the assignments in mResourceAssignments are untouched, so
    ''' the next ResetAssignedDays or ResetWorkedDays rebuilds the days from them.
    ''' </summary>
    Public Sub ClearAssignments()
        mAssignedDays.Clear()
        mWorkedDays.Clear()
    End Sub

#End Region

    ''' <summary>
    ''' Maps the units to a display word; any value outside the five listed, such as an unchecked
    ''' number from Load, gives Unknown.
    ''' </summary>
    Public Function FixedAmountPerDayUnitsString() As String
        Select Case mFixedAmountPerDayUnits
            Case DalreliaGeneral.eFixedWorkAmountUnits.Minutes
                Return "Minutes"
            Case DalreliaGeneral.eFixedWorkAmountUnits.Hours
                Return "Hours"
            Case DalreliaGeneral.eFixedWorkAmountUnits.Days
                Return "Days"
            Case DalreliaGeneral.eFixedWorkAmountUnits.Weeks
                Return "Weeks"
            Case DalreliaGeneral.eFixedWorkAmountUnits.Months
                Return "Months"
            Case Else
                Return "Unknown"
        End Select

    End Function

#Region "Assigned & Worked Days"
    ''' <summary>
    ''' Empties the current collection and zeroes both assigned totals. It then replaces the
    ''' collection with the one SetAssignedDays returns for pBand, passing Nothing through when no
    ''' band is given. Because the old collection is cleared in place, code still holding the
    ''' previous AssignedDays reference sees it empty.
    ''' </summary>
    Public Function ResetAssignedDays(Optional ByVal pBand As cBand = Nothing) As colResourceAssignedDays
        mAssignedDays.Clear()
        mTotalDaysAssigned = 0
        mTotalQuantityAssigned = 0

        mAssignedDays = mResourceAssignments.SetAssignedDays(pBand)
        Return mAssignedDays
    End Function
    ''' <summary>
    ''' Same steps as ResetAssignedDays, applied to the worked days and worked totals.
    ''' </summary>
    Public Function ResetWorkedDays(Optional ByVal pBand As cBand = Nothing) As colResourceAssignedDays
        mWorkedDays.Clear()
        mTotalDaysWorked = 0
        mTotalQuantityWorked = 0
        mWorkedDays = mResourceAssignments.SetWorkedDays(pBand)
        Return mWorkedDays
    End Function
#End Region

    Public Property ResourceType() As DalreliaGeneral.eResourceType
        Get
            Return mResourceType
        End Get
        Set(ByVal value As DalreliaGeneral.eResourceType)
            mResourceType = value
        End Set
    End Property
    Public Property TotalDaysAssigned() As Integer
        Get
            Return mTotalDaysAssigned
        End Get
        Set(ByVal value As Integer)
            mTotalDaysAssigned = value
        End Set
    End Property
    Public Property TotalQuantityAssigned() As Single
        Get
            Return mTotalQuantityAssigned
        End Get
        Set(ByVal value As Single)
            mTotalQuantityAssigned = value
        End Set
    End Property
    Public Property TotalDaysWorked() As Integer
        Get
            Return mTotalDaysWorked
        End Get
        Set(ByVal value As Integer)
            mTotalDaysWorked = value
        End Set
    End Property
    Public Property TotalQuantityWorked() As Single
        Get
            Return mTotalQuantityWorked
        End Get
        Set(ByVal value As Single)
            mTotalQuantityWorked = value
        End Set
    End Property

#Region "Max Times Assigned to a Day"
    ''' <summary>
    ''' Reflects the collection built by the last ResetAssignedDays. Before any reset it reads the
    ''' empty collection made by the constructor or OnDeserialized.
    ''' </summary>
    Public ReadOnly Property MaxTimesAssignedToDay() As Single
        Get
            Return mAssignedDays.MaxResourceCountOnDay
        End Get
    End Property

#End Region

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property
    Public Property ReferenceID() As Integer
        Get
            Return mReferenceID
        End Get
        Set(ByVal Value As Integer)
            mReferenceID = Value
        End Set
    End Property
    Public Property CalendarID() As Integer
        Get
            Return mCalendarID
        End Get
        Set(ByVal Value As Integer)
            mCalendarID = Value
        End Set
    End Property
    Public Property ReferenceCalendarID() As Integer
        Get
            Return mReferenceCalendarID
        End Get
        Set(ByVal Value As Integer)
            mReferenceCalendarID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property
    Public Property Initials() As String
        Get
            Return mInitials
        End Get
        Set(ByVal Value As String)
            mInitials = Value
        End Set
    End Property
    Public Property QuantityUnits() As String
        Get
            Return mQuantityUnits
        End Get
        Set(ByVal Value As String)
            mQuantityUnits = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
        End Set
    End Property

    Public Property CategoryID() As Long
        Get
            Return mCategoryID
        End Get
        Set(ByVal Value As Long)
            mCategoryID = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting a category also copies its GUID and ID, keeping the saved keys consistent. Setting
    ''' Nothing clears only the object, so the old ID and GUID remain, and Save then writes that ID
    ''' with a default GUID.
    ''' </summary>
    Public Property Category() As cResourceCategory
        Get
            Return mCategory
        End Get
        Set(ByVal Value As cResourceCategory)
            mCategory = Value
            If Not Value Is Nothing Then
                mCategoryGUID = mCategory.gID
                mCategoryID = mCategory.ID
            End If
        End Set
    End Property
    ''' <summary>
    ''' Sets both ends of the window in one call, as ResetCollectionsAfterLoad does with the project
    ''' span; pStart is not checked against pEnd.
    ''' </summary>
    Public Sub SetAvailablity(ByVal pStart As Date, ByVal pEnd As Date)
        mAvailableOn = pStart
        mAvailableUntil = pEnd
    End Sub

    Public Property AvailableOn() As Date
        Get
            Return mAvailableOn
        End Get
        Set(ByVal Value As Date)
            mAvailableOn = Value
        End Set
    End Property

    Public Property AvailableUntil() As Date
        Get
            Return mAvailableUntil
        End Get
        Set(ByVal Value As Date)
            mAvailableUntil = Value
        End Set
    End Property

    Public Property AccountNumber As String
        '==============================
        Get
            Return mAccountNumber
        End Get
        '==============================
        Set(ByVal value As String)
            mAccountNumber = value
        End Set

        '==============================
    End Property

    ''' <summary>
    ''' Multiplies mCostRate by a band duration chosen by mCostInterval. The choices are work days
    ''' or hours counted within the project span, band duration days, raw span days or hours, or
    ''' those days divided into 5, 6, 7 or 30-day units. For example, a rate of 50 with
    ''' perBand5dWorkWeek on a 10-day band gives 50 × 10 / 5 = 100. perActivity and any unlisted
    ''' interval return the rate unchanged. The span-based cases read mProject.ProjSpan, so mProject
    ''' must be set.
    ''' </summary>
    Public Function PlannedValue(ByVal pBand As cBand) As Single
        '===========================================================
        Select Case mCostInterval
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkDay
                Return mCostRate * pBand.SpanWorkDays(mProject.ProjSpan)
            Case DalreliaGeneral.eResourceCostInterval.perBandWorkDay
                Return mCostRate * pBand.DurationDays(True)
            Case DalreliaGeneral.eResourceCostInterval.perActivity
                Return mCostRate
            ' Both work-hour intervals use the band's work hours within the project span, so here
            ' perBandWorkHour gives the same result as perSpanWorkHours.
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkHours, DalreliaGeneral.eResourceCostInterval.perBandWorkHour
                Return mCostRate * pBand.SpanWorkHours(mProject.ProjSpan)
            Case DalreliaGeneral.eResourceCostInterval.perSpanHour
                Return mCostRate * pBand.SpanDurationHours
            Case DalreliaGeneral.eResourceCostInterval.perSpanDay
                Return mCostRate * pBand.SpanDays
            Case DalreliaGeneral.eResourceCostInterval.perSpan7dWeek
                ' A rate of 70 over a band spanning 14 days gives 70 × 14 / 7 = 140.
                Return mCostRate * pBand.SpanDays / 7.0
            Case DalreliaGeneral.eResourceCostInterval.perSpan30dMonth
                Return mCostRate * pBand.SpanDays / 30.0
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkWeek
                Return mCostRate * pBand.SpanWorkWeeks(mProject.ProjSpan)
            Case DalreliaGeneral.eResourceCostInterval.perBand5dWorkWeek
                Return mCostRate * pBand.DurationDays(True) / 5.0
            Case DalreliaGeneral.eResourceCostInterval.perBand6dWorkWeek
                Return mCostRate * pBand.DurationDays(True) / 6.0
            Case DalreliaGeneral.eResourceCostInterval.perBand7dWorkWeek
                Return mCostRate * pBand.DurationDays(True) / 7.0
            Case DalreliaGeneral.eResourceCostInterval.perBand30dMonth
                Return mCostRate * pBand.DurationDays(True) / 30.0
            Case Else
                Return mCostRate
        End Select

    End Function
    ''' <summary>
    ''' Applies the same interval rules to a task's own durations, with no project span involved;
    ''' the span and band work-day intervals both use DurationDays. For example, a rate of 40 with
    ''' perBand6dWorkWeek on a 12-day task gives 40 × 12 / 6 = 80.
    ''' </summary>
    Public Function PlannedValue(ByVal pTask As cTask) As Single
        '=============================================================================
        Select Case mCostInterval
            Case DalreliaGeneral.eResourceCostInterval.perActivity
                Return mCostRate
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkHours, DalreliaGeneral.eResourceCostInterval.perBandWorkHour
                Return mCostRate * pTask.DurationHours
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkDay, DalreliaGeneral.eResourceCostInterval.perBandWorkDay
                Return mCostRate * pTask.DurationDays
            Case DalreliaGeneral.eResourceCostInterval.perSpanHour
                Return mCostRate * pTask.SpanDurationHours
            Case DalreliaGeneral.eResourceCostInterval.perSpanDay
                Return mCostRate * pTask.SpanDurationDays
            Case DalreliaGeneral.eResourceCostInterval.perSpan7dWeek
                Return mCostRate * pTask.SpanDurationDays / 7.0
            Case DalreliaGeneral.eResourceCostInterval.perSpan30dMonth
                Return mCostRate * pTask.SpanDurationDays / 30.0
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkWeek
                Return mCostRate * pTask.WorkDurationWorkWeeks
            Case DalreliaGeneral.eResourceCostInterval.perBand5dWorkWeek
                Return mCostRate * pTask.DurationDays / 5.0
            Case DalreliaGeneral.eResourceCostInterval.perBand6dWorkWeek
                Return mCostRate * pTask.DurationDays / 6.0
            Case DalreliaGeneral.eResourceCostInterval.perBand7dWorkWeek
                Return mCostRate * pTask.DurationDays / 7.0
            Case DalreliaGeneral.eResourceCostInterval.perBand30dMonth
                Return mCostRate * pTask.DurationDays / 30.0
            Case Else
                Return mCostRate
        End Select
    End Function

    '************** Work Estimates ******************************
    Public Property PercentEffort() As Single
        Get
            Return mPercentEffort
        End Get
        Set(ByVal value As Single)
            mPercentEffort = value
        End Set
    End Property


    Public Property FixedAmountPerDay() As Single
        Get
            Return mFixedAmountPerDay
        End Get
        Set(ByVal value As Single)
            mFixedAmountPerDay = value
        End Set
    End Property
    Public Property FixedAmountPerDayUnits() As DalreliaGeneral.eFixedWorkAmountUnits
        Get
            Return mFixedAmountPerDayUnits
        End Get
        Set(ByVal value As DalreliaGeneral.eFixedWorkAmountUnits)
            mFixedAmountPerDayUnits = value
        End Set
    End Property

    Public Property CostInterval() As DalreliaGeneral.eResourceCostInterval
        Get
            Return mCostInterval
        End Get
        Set(ByVal value As DalreliaGeneral.eResourceCostInterval)
            mCostInterval = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fixed label for each interval; values outside the list give Unknown.
    ''' </summary>
    Public Function CostIntervalString() As String
        Select Case mCostInterval
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkHours
                Return "perSpanWorkHour"
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkDay
                Return "perSpanWorkDay"
            Case DalreliaGeneral.eResourceCostInterval.perSpanWorkWeek
                Return "perSpanWorkWeek"
            Case DalreliaGeneral.eResourceCostInterval.perSpanHour
                Return "perSpanHour"
            Case DalreliaGeneral.eResourceCostInterval.perSpanDay
                Return "perSpanDay"
            Case DalreliaGeneral.eResourceCostInterval.perSpan7dWeek
                Return "perSpan7dWeek"
            Case DalreliaGeneral.eResourceCostInterval.perSpan30dMonth
                Return "perSpan30dMonth"

            Case DalreliaGeneral.eResourceCostInterval.perActivity
                Return "perActivity"
            Case DalreliaGeneral.eResourceCostInterval.perBandWorkHour
                Return "perBandWorkHour"
            Case DalreliaGeneral.eResourceCostInterval.perBandWorkDay
                Return "perBandWorkDay"
            Case DalreliaGeneral.eResourceCostInterval.perBand5dWorkWeek
                Return "perBand5dWorkWeek"
            Case DalreliaGeneral.eResourceCostInterval.perBand6dWorkWeek
                Return "perBand6dWorkWeek"
            Case DalreliaGeneral.eResourceCostInterval.perBand7dWorkWeek
                Return "perBand7dWorkWeek"
            Case DalreliaGeneral.eResourceCostInterval.perBand30dMonth
                Return "perBand30dMonth"
            Case Else
                Return "Unknown"
        End Select

    End Function
    Public Property CostRate() As Single
        Get
            Return mCostRate
        End Get
        Set(ByVal value As Single)
            mCostRate = value
        End Set
    End Property
#End Region

#Region "Remove assignments"
    ''' <summary>
    ''' Same effect as ResourceAssignmentRemove(pBand); Nothing is ignored.
    ''' </summary>
    Public Sub RemoveFromBand(ByVal pBand As cBand)
        If pBand Is Nothing Then Exit Sub
        mResourceAssignments.Remove(pBand)
    End Sub
    Public Sub RemoveFromTask(ByVal pTask As cTask)
        If pTask Is Nothing Then Exit Sub
        mResourceAssignments.Remove(pTask)
    End Sub
#End Region

#Region "Is TO"
    ''' <summary>
    ''' Returns the name, so controls and string formatting that call ToString show the resource by
    ''' name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mName
    End Function

    ''' <summary>
    ''' True when the collection holds an assignment for this band; Nothing gives False without a
    ''' lookup.
    ''' </summary>
    Public Function IsAssignedToBand(ByVal pBand As cBand) As Boolean
        If pBand Is Nothing Then Return False
        Dim aResourceAssignment As cResourceAssignment = mResourceAssignments.ResourceAssignmentFor(pBand)
        If Not aResourceAssignment Is Nothing Then Return True
        Return False
    End Function
    Public Function IsAssignedToTask(ByVal pTask As cTask) As Boolean
        If pTask Is Nothing Then Return False
        Dim aResourceAssignment As cResourceAssignment = mResourceAssignments.ResourceAssignmentFor(pTask)
        If Not aResourceAssignment Is Nothing Then Return True
        Return False
    End Function


#End Region

End Class
