Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07PredecessorsLastXmlFileName() As String
            Get
                Return CType(Me("MSP07PredecessorsLastXmlFileName"),String)
            End Get
            Set
                Me("MSP07PredecessorsLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07PredecessorsLastXMLFileLocation() As String
            Get
                Return CType(Me("MSP07PredecessorsLastXMLFileLocation"),String)
            End Get
            Set
                Me("MSP07PredecessorsLastXMLFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PredecessorLink")>  _
        Public Property MSP07PredecessorRecordName() As String
            Get
                Return CType(Me("MSP07PredecessorRecordName"),String)
            End Get
            Set
                Me("MSP07PredecessorRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PredecessorUID")>  _
        Public Property MSP07PredecessorActivityIDName() As String
            Get
                Return CType(Me("MSP07PredecessorActivityIDName"),String)
            End Get
            Set
                Me("MSP07PredecessorActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Type")>  _
        Public Property MSP07PredecessorRelationTypeName() As String
            Get
                Return CType(Me("MSP07PredecessorRelationTypeName"),String)
            End Get
            Set
                Me("MSP07PredecessorRelationTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LagFormat")>  _
        Public Property MSP07RelationLagUnitsName() As String
            Get
                Return CType(Me("MSP07RelationLagUnitsName"),String)
            End Get
            Set
                Me("MSP07RelationLagUnitsName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LinkLag")>  _
        Public Property MSP07PredecessorRelationLagDaysName() As String
            Get
                Return CType(Me("MSP07PredecessorRelationLagDaysName"),String)
            End Get
            Set
                Me("MSP07PredecessorRelationLagDaysName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MSP07RelationLagUnits() As Integer
            Get
                Return CType(Me("MSP07RelationLagUnits"),Integer)
            End Get
            Set
                Me("MSP07RelationLagUnits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MSP07RelationTypeFS() As Integer
            Get
                Return CType(Me("MSP07RelationTypeFS"),Integer)
            End Get
            Set
                Me("MSP07RelationTypeFS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MSP07RelationTypeFF() As Integer
            Get
                Return CType(Me("MSP07RelationTypeFF"),Integer)
            End Get
            Set
                Me("MSP07RelationTypeFF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property MSP07RelationTypeSS() As Integer
            Get
                Return CType(Me("MSP07RelationTypeSS"),Integer)
            End Get
            Set
                Me("MSP07RelationTypeSS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property MSP07RelationTypeSF() As Integer
            Get
                Return CType(Me("MSP07RelationTypeSF"),Integer)
            End Get
            Set
                Me("MSP07RelationTypeSF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Resources")>  _
        Public Property MSP07ResourceRecordsName() As String
            Get
                Return CType(Me("MSP07ResourceRecordsName"),String)
            End Get
            Set
                Me("MSP07ResourceRecordsName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Resource")>  _
        Public Property MSP07ResourceRecordName() As String
            Get
                Return CType(Me("MSP07ResourceRecordName"),String)
            End Get
            Set
                Me("MSP07ResourceRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ID")>  _
        Public Property MSP07ResourceIdName() As String
            Get
                Return CType(Me("MSP07ResourceIdName"),String)
            End Get
            Set
                Me("MSP07ResourceIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UID")>  _
        Public Property MSP07ResourceUidName() As String
            Get
                Return CType(Me("MSP07ResourceUidName"),String)
            End Get
            Set
                Me("MSP07ResourceUidName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property MSP07ResourceDescriptionName() As String
            Get
                Return CType(Me("MSP07ResourceDescriptionName"),String)
            End Get
            Set
                Me("MSP07ResourceDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Type")>  _
        Public Property MSP07ResourceTypeName() As String
            Get
                Return CType(Me("MSP07ResourceTypeName"),String)
            End Get
            Set
                Me("MSP07ResourceTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Initials")>  _
        Public Property MSP07ResourceInitialsName() As String
            Get
                Return CType(Me("MSP07ResourceInitialsName"),String)
            End Get
            Set
                Me("MSP07ResourceInitialsName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkGroup")>  _
        Public Property MSP07ResourceWorkGroupIDName() As String
            Get
                Return CType(Me("MSP07ResourceWorkGroupIDName"),String)
            End Get
            Set
                Me("MSP07ResourceWorkGroupIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CalendarUID")>  _
        Public Property MSP07ResourceCalendarIDName() As String
            Get
                Return CType(Me("MSP07ResourceCalendarIDName"),String)
            End Get
            Set
                Me("MSP07ResourceCalendarIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BCWS")>  _
        Public Property MSP07ResourcePlannedValueName() As String
            Get
                Return CType(Me("MSP07ResourcePlannedValueName"),String)
            End Get
            Set
                Me("MSP07ResourcePlannedValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BCWP")>  _
        Public Property MSP07ResourceEarnedValueName() As String
            Get
                Return CType(Me("MSP07ResourceEarnedValueName"),String)
            End Get
            Set
                Me("MSP07ResourceEarnedValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ACWP")>  _
        Public Property MSP07ResourceActualCostName() As String
            Get
                Return CType(Me("MSP07ResourceActualCostName"),String)
            End Get
            Set
                Me("MSP07ResourceActualCostName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Assignments")>  _
        Public Property MSP07AssignmentsRecordName() As String
            Get
                Return CType(Me("MSP07AssignmentsRecordName"),String)
            End Get
            Set
                Me("MSP07AssignmentsRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Assignment")>  _
        Public Property MSP07AssignementRecordName() As String
            Get
                Return CType(Me("MSP07AssignementRecordName"),String)
            End Get
            Set
                Me("MSP07AssignementRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UID")>  _
        Public Property MSP07AssignmentIDName() As String
            Get
                Return CType(Me("MSP07AssignmentIDName"),String)
            End Get
            Set
                Me("MSP07AssignmentIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TaskUID")>  _
        Public Property MSP07AssignmentTaskIDName() As String
            Get
                Return CType(Me("MSP07AssignmentTaskIDName"),String)
            End Get
            Set
                Me("MSP07AssignmentTaskIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ResourceUID")>  _
        Public Property MSP07AssignmentResourceIDName() As String
            Get
                Return CType(Me("MSP07AssignmentResourceIDName"),String)
            End Get
            Set
                Me("MSP07AssignmentResourceIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07CalendarsLastXmlFileName() As String
            Get
                Return CType(Me("MSP07CalendarsLastXmlFileName"),String)
            End Get
            Set
                Me("MSP07CalendarsLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MSP07CalendarsInclude() As Boolean
            Get
                Return CType(Me("MSP07CalendarsInclude"),Boolean)
            End Get
            Set
                Me("MSP07CalendarsInclude") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MSP07ResourcesInclude() As Boolean
            Get
                Return CType(Me("MSP07ResourcesInclude"),Boolean)
            End Get
            Set
                Me("MSP07ResourcesInclude") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaExportLastFilePath() As String
            Get
                Return CType(Me("DalreLiaExportLastFilePath"),String)
            End Get
            Set
                Me("DalreLiaExportLastFilePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaImportLastFilePath() As String
            Get
                Return CType(Me("DalreLiaImportLastFilePath"),String)
            End Get
            Set
                Me("DalreLiaImportLastFilePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaExportLastFileNameFullPath() As String
            Get
                Return CType(Me("DalreLiaExportLastFileNameFullPath"),String)
            End Get
            Set
                Me("DalreLiaExportLastFileNameFullPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaImportLastFileNameFullPath() As String
            Get
                Return CType(Me("DalreLiaImportLastFileNameFullPath"),String)
            End Get
            Set
                Me("DalreLiaImportLastFileNameFullPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaExportLastFileName() As String
            Get
                Return CType(Me("DalreLiaExportLastFileName"),String)
            End Get
            Set
                Me("DalreLiaExportLastFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaImportLastFileName() As String
            Get
                Return CType(Me("DalreLiaImportLastFileName"),String)
            End Get
            Set
                Me("DalreLiaImportLastFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("xls")>  _
        Public Property DalreliaExportFileDefaultExtension() As String
            Get
                Return CType(Me("DalreliaExportFileDefaultExtension"),String)
            End Get
            Set
                Me("DalreliaExportFileDefaultExtension") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("xls")>  _
        Public Property DalreliaImportFileDefaultExtension() As String
            Get
                Return CType(Me("DalreliaImportFileDefaultExtension"),String)
            End Get
            Set
                Me("DalreliaImportFileDefaultExtension") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Excel 03 Files (*.xls)|*.xls|Excel 07 Files (*.xlsx)|*.xlsx|All Files (*.*)|*.*")>  _
        Public Property DalreliaExcelFileFilters() As String
            Get
                Return CType(Me("DalreliaExcelFileFilters"),String)
            End Get
            Set
                Me("DalreliaExcelFileFilters") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4800")>  _
        Public Property MSP07ProjectMinutesPerDay() As Integer
            Get
                Return CType(Me("MSP07ProjectMinutesPerDay"),Integer)
            End Get
            Set
                Me("MSP07ProjectMinutesPerDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SaveVersion")>  _
        Public Property MSP07ProjectSaveVersionName() As String
            Get
                Return CType(Me("MSP07ProjectSaveVersionName"),String)
            End Get
            Set
                Me("MSP07ProjectSaveVersionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MinutesPerDay")>  _
        Public Property MSP07ProjectMinutesPerDayName() As String
            Get
                Return CType(Me("MSP07ProjectMinutesPerDayName"),String)
            End Get
            Set
                Me("MSP07ProjectMinutesPerDayName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property MSP07ProjectNameName() As String
            Get
                Return CType(Me("MSP07ProjectNameName"),String)
            End Get
            Set
                Me("MSP07ProjectNameName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("480")>  _
        Public Property MSP07ProjectWorkMinutesPerDay() As Integer
            Get
                Return CType(Me("MSP07ProjectWorkMinutesPerDay"),Integer)
            End Get
            Set
                Me("MSP07ProjectWorkMinutesPerDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MinutesPerDay")>  _
        Public Property MSP07ProjectWorkMinutesPerDayName() As String
            Get
                Return CType(Me("MSP07ProjectWorkMinutesPerDayName"),String)
            End Get
            Set
                Me("MSP07ProjectWorkMinutesPerDayName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2400")>  _
        Public Property MSP07ProjectWorkMinutesPerWeek() As Integer
            Get
                Return CType(Me("MSP07ProjectWorkMinutesPerWeek"),Integer)
            End Get
            Set
                Me("MSP07ProjectWorkMinutesPerWeek") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MinutesPerWeek")>  _
        Public Property MSP07ProjectWorkMinutesPerWeekName() As String
            Get
                Return CType(Me("MSP07ProjectWorkMinutesPerWeekName"),String)
            End Get
            Set
                Me("MSP07ProjectWorkMinutesPerWeekName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property MSP07ProjectWorkDaysPerMonth() As Integer
            Get
                Return CType(Me("MSP07ProjectWorkDaysPerMonth"),Integer)
            End Get
            Set
                Me("MSP07ProjectWorkDaysPerMonth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DaysPerMonth")>  _
        Public Property MSP07ProjectWorkDaysPerMonthName() As String
            Get
                Return CType(Me("MSP07ProjectWorkDaysPerMonthName"),String)
            End Get
            Set
                Me("MSP07ProjectWorkDaysPerMonthName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisplayNegFreeSlackHighlighted() As Boolean
            Get
                Return CType(Me("DisplayNegFreeSlackHighlighted"),Boolean)
            End Get
            Set
                Me("DisplayNegFreeSlackHighlighted") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkAmountFromDuration")>  _
        Public Property AccountingDefaultWorkType() As Global.Dalrelia.DalreliaGeneral.eWorkType
            Get
                Return CType(Me("AccountingDefaultWorkType"),Global.Dalrelia.DalreliaGeneral.eWorkType)
            End Get
            Set
                Me("AccountingDefaultWorkType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AccountingDefaultWorkAmount() As Single
            Get
                Return CType(Me("AccountingDefaultWorkAmount"),Single)
            End Get
            Set
                Me("AccountingDefaultWorkAmount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkAmountDays")>  _
        Public Property AccountingDefaultWorkUnits() As Global.Dalrelia.DalreliaGeneral.eFixedWorkAmountUnits
            Get
                Return CType(Me("AccountingDefaultWorkUnits"),Global.Dalrelia.DalreliaGeneral.eFixedWorkAmountUnits)
            End Get
            Set
                Me("AccountingDefaultWorkUnits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AccountingDefaultProjectNumber() As String
            Get
                Return CType(Me("AccountingDefaultProjectNumber"),String)
            End Get
            Set
                Me("AccountingDefaultProjectNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AccountingConcatenateAccountNumber() As Boolean
            Get
                Return CType(Me("AccountingConcatenateAccountNumber"),Boolean)
            End Get
            Set
                Me("AccountingConcatenateAccountNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-")>  _
        Public Property AccountingConcatenateSeparator() As String
            Get
                Return CType(Me("AccountingConcatenateSeparator"),String)
            End Get
            Set
                Me("AccountingConcatenateSeparator") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AccountingLastAccountNumber() As String
            Get
                Return CType(Me("AccountingLastAccountNumber"),String)
            End Get
            Set
                Me("AccountingLastAccountNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CalendarClassChangeUpdateAllTasks() As Boolean
            Get
                Return CType(Me("CalendarClassChangeUpdateAllTasks"),Boolean)
            End Get
            Set
                Me("CalendarClassChangeUpdateAllTasks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UID")>  _
        Public Property MSP07CalendarIDName() As String
            Get
                Return CType(Me("MSP07CalendarIDName"),String)
            End Get
            Set
                Me("MSP07CalendarIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property MSP07CalendarExceptionDescriptionName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionDescriptionName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07ResourcesLastXmlFileLocation() As String
            Get
                Return CType(Me("MSP07ResourcesLastXmlFileLocation"),String)
            End Get
            Set
                Me("MSP07ResourcesLastXmlFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07ResourcesLastXmlFileName() As String
            Get
                Return CType(Me("MSP07ResourcesLastXmlFileName"),String)
            End Get
            Set
                Me("MSP07ResourcesLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MSP07ResourcesXMLDataLocation() As String
            Get
                Return CType(Me("MSP07ResourcesXMLDataLocation"),String)
            End Get
            Set
                Me("MSP07ResourcesXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EmailAddress")>  _
        Public Property MSP07ResourceEmailName() As String
            Get
                Return CType(Me("MSP07ResourceEmailName"),String)
            End Get
            Set
                Me("MSP07ResourceEmailName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("StandardRate")>  _
        Public Property MSP07ResourceStandardRateName() As String
            Get
                Return CType(Me("MSP07ResourceStandardRateName"),String)
            End Get
            Set
                Me("MSP07ResourceStandardRateName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("StandardRateFormat")>  _
        Public Property MSP07ResourceStandardRateFormatName() As String
            Get
                Return CType(Me("MSP07ResourceStandardRateFormatName"),String)
            End Get
            Set
                Me("MSP07ResourceStandardRateFormatName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OvertimeRate")>  _
        Public Property MSP07ResourceOvertimeRateName() As String
            Get
                Return CType(Me("MSP07ResourceOvertimeRateName"),String)
            End Get
            Set
                Me("MSP07ResourceOvertimeRateName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OvertimeRateFormat")>  _
        Public Property MSP07ResourceOvertimeRateFormatName() As String
            Get
                Return CType(Me("MSP07ResourceOvertimeRateFormatName"),String)
            End Get
            Set
                Me("MSP07ResourceOvertimeRateFormatName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AvailableFrom")>  _
        Public Property MSP07ResourceAvailableFromName() As String
            Get
                Return CType(Me("MSP07ResourceAvailableFromName"),String)
            End Get
            Set
                Me("MSP07ResourceAvailableFromName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AvailableTo")>  _
        Public Property MSP07ResourceAvailableToName() As String
            Get
                Return CType(Me("MSP07ResourceAvailableToName"),String)
            End Get
            Set
                Me("MSP07ResourceAvailableToName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Group")>  _
        Public Property MSP07ResourceGroupName() As String
            Get
                Return CType(Me("MSP07ResourceGroupName"),String)
            End Get
            Set
                Me("MSP07ResourceGroupName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P3BandGroupMethod() As Integer
            Get
                Return CType(Me("P3BandGroupMethod"),Integer)
            End Get
            Set
                Me("P3BandGroupMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dbf")>  _
        Public Property DalreliaDbfFileDefaultExtensions() As String
            Get
                Return CType(Me("DalreliaDbfFileDefaultExtensions"),String)
            End Get
            Set
                Me("DalreliaDbfFileDefaultExtensions") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreliaDbfFileName() As String
            Get
                Return CType(Me("DalreliaDbfFileName"),String)
            End Get
            Set
                Me("DalreliaDbfFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dBase DBF Files (*.dbf)|*.dbf|All Files (*.*)|*.*")>  _
        Public Property DalreliaDbfFileFilters() As String
            Get
                Return CType(Me("DalreliaDbfFileFilters"),String)
            End Get
            Set
                Me("DalreliaDbfFileFilters") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ActivitiesLastDbfFileName() As String
            Get
                Return CType(Me("P3ActivitiesLastDbfFileName"),String)
            End Get
            Set
                Me("P3ActivitiesLastDbfFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ActivitiesLastDbfFileLocation() As String
            Get
                Return CType(Me("P3ActivitiesLastDbfFileLocation"),String)
            End Get
            Set
                Me("P3ActivitiesLastDbfFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3SuccessorsLastDbfFileName() As String
            Get
                Return CType(Me("P3SuccessorsLastDbfFileName"),String)
            End Get
            Set
                Me("P3SuccessorsLastDbfFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3SuccessorsLastDbfFileLocation() As String
            Get
                Return CType(Me("P3SuccessorsLastDbfFileLocation"),String)
            End Get
            Set
                Me("P3SuccessorsLastDbfFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ResourcesLastDbfFileName() As String
            Get
                Return CType(Me("P3ResourcesLastDbfFileName"),String)
            End Get
            Set
                Me("P3ResourcesLastDbfFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ResourcesLastDbfFileLocation() As String
            Get
                Return CType(Me("P3ResourcesLastDbfFileLocation"),String)
            End Get
            Set
                Me("P3ResourcesLastDbfFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3CostsLastDbfFileName() As String
            Get
                Return CType(Me("P3CostsLastDbfFileName"),String)
            End Get
            Set
                Me("P3CostsLastDbfFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3CostsLastDbfFileLocation() As String
            Get
                Return CType(Me("P3CostsLastDbfFileLocation"),String)
            End Get
            Set
                Me("P3CostsLastDbfFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3ActivityDurationUnits() As Integer
            Get
                Return CType(Me("P3ActivityDurationUnits"),Integer)
            End Get
            Set
                Me("P3ActivityDurationUnits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3LinkLagDurationUnits() As Integer
            Get
                Return CType(Me("P3LinkLagDurationUnits"),Integer)
            End Get
            Set
                Me("P3LinkLagDurationUnits") = value
            End Set
        End Property

        ''' <summary>
        ''' GetBandFromWbsName finds no band when this is empty, so the default is the "." that the P3
        ''' export also offers as its WBS separator.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(".")>  _
        Public Property P3BandGroupWbsSeparatorCharacter() As String
            Get
                Return CType(Me("P3BandGroupWbsSeparatorCharacter"),String)
            End Get
            Set
                Me("P3BandGroupWbsSeparatorCharacter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3Code1Name() As String
            Get
                Return CType(Me("P3Code1Name"),String)
            End Get
            Set
                Me("P3Code1Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3Code2Name() As String
            Get
                Return CType(Me("P3Code2Name"),String)
            End Get
            Set
                Me("P3Code2Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3Code3Name() As String
            Get
                Return CType(Me("P3Code3Name"),String)
            End Get
            Set
                Me("P3Code3Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3Code4Name() As String
            Get
                Return CType(Me("P3Code4Name"),String)
            End Get
            Set
                Me("P3Code4Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3Code5Name() As String
            Get
                Return CType(Me("P3Code5Name"),String)
            End Get
            Set
                Me("P3Code5Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3Code6Name() As String
            Get
                Return CType(Me("P3Code6Name"),String)
            End Get
            Set
                Me("P3Code6Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3GroupLevel1() As Integer
            Get
                Return CType(Me("P3GroupLevel1"),Integer)
            End Get
            Set
                Me("P3GroupLevel1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3GroupLevel2() As Integer
            Get
                Return CType(Me("P3GroupLevel2"),Integer)
            End Get
            Set
                Me("P3GroupLevel2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3GroupLevel3() As Integer
            Get
                Return CType(Me("P3GroupLevel3"),Integer)
            End Get
            Set
                Me("P3GroupLevel3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3GroupLevel4() As Integer
            Get
                Return CType(Me("P3GroupLevel4"),Integer)
            End Get
            Set
                Me("P3GroupLevel4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3GroupLevel5() As Integer
            Get
                Return CType(Me("P3GroupLevel5"),Integer)
            End Get
            Set
                Me("P3GroupLevel5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3GroupLevel6() As Integer
            Get
                Return CType(Me("P3GroupLevel6"),Integer)
            End Get
            Set
                Me("P3GroupLevel6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ExportDirectory() As String
            Get
                Return CType(Me("P3ExportDirectory"),String)
            End Get
            Set
                Me("P3ExportDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3ExportWbsMethod() As Integer
            Get
                Return CType(Me("P3ExportWbsMethod"),Integer)
            End Get
            Set
                Me("P3ExportWbsMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(".")>  _
        Public Property P3ExportWbsSeparator() As String
            Get
                Return CType(Me("P3ExportWbsSeparator"),String)
            End Get
            Set
                Me("P3ExportWbsSeparator") = value
            End Set
        End Property
    End Class
End Namespace
