Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("GUID")>  _
        Public Property P6WbsGuidName() As String
            Get
                Return CType(Me("P6WbsGuidName"),String)
            End Get
            Set
                Me("P6WbsGuidName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Status")>  _
        Public Property P6WbsStatusName() As String
            Get
                Return CType(Me("P6WbsStatusName"),String)
            End Get
            Set
                Me("P6WbsStatusName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6UseWbsForActivityBands() As Boolean
            Get
                Return CType(Me("P6UseWbsForActivityBands"),Boolean)
            End Get
            Set
                Me("P6UseWbsForActivityBands") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WBSObjectId")>  _
        Public Property P6WbsActivityWbsIdName() As String
            Get
                Return CType(Me("P6WbsActivityWbsIdName"),String)
            End Get
            Set
                Me("P6WbsActivityWbsIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6UseCustomBandGroups() As Boolean
            Get
                Return CType(Me("P6UseCustomBandGroups"),Boolean)
            End Get
            Set
                Me("P6UseCustomBandGroups") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6RelationLagUnits() As Integer
            Get
                Return CType(Me("P6RelationLagUnits"),Integer)
            End Get
            Set
                Me("P6RelationLagUnits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6RelationTypeFS() As Integer
            Get
                Return CType(Me("P6RelationTypeFS"),Integer)
            End Get
            Set
                Me("P6RelationTypeFS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P6RelationTypeFF() As Integer
            Get
                Return CType(Me("P6RelationTypeFF"),Integer)
            End Get
            Set
                Me("P6RelationTypeFF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P6RelationTypeSS() As Integer
            Get
                Return CType(Me("P6RelationTypeSS"),Integer)
            End Get
            Set
                Me("P6RelationTypeSS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P6RelationTypeSF() As Integer
            Get
                Return CType(Me("P6RelationTypeSF"),Integer)
            End Get
            Set
                Me("P6RelationTypeSF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6ActivityDurationUnits() As Integer
            Get
                Return CType(Me("P6ActivityDurationUnits"),Integer)
            End Get
            Set
                Me("P6ActivityDurationUnits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OnPercentWorkComplete")>  _
        Public Property AccountingDefaultAccrualMethodBand() As Global.Dalrelia.DalreliaGeneral.eAccrualMethod
            Get
                Return CType(Me("AccountingDefaultAccrualMethodBand"),Global.Dalrelia.DalreliaGeneral.eAccrualMethod)
            End Get
            Set
                Me("AccountingDefaultAccrualMethodBand") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MSP07UseCustomBandGroups() As Boolean
            Get
                Return CType(Me("MSP07UseCustomBandGroups"),Boolean)
            End Get
            Set
                Me("MSP07UseCustomBandGroups") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MSP07UseWbsForActivityBands() As Boolean
            Get
                Return CType(Me("MSP07UseWbsForActivityBands"),Boolean)
            End Get
            Set
                Me("MSP07UseWbsForActivityBands") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UID")>  _
        Public Property MSP07WbsUidName() As String
            Get
                Return CType(Me("MSP07WbsUidName"),String)
            End Get
            Set
                Me("MSP07WbsUidName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Task")>  _
        Public Property MSP07ActivityRecordName() As String
            Get
                Return CType(Me("MSP07ActivityRecordName"),String)
            End Get
            Set
                Me("MSP07ActivityRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07ActivitiesLastXmlFileName() As String
            Get
                Return CType(Me("MSP07ActivitiesLastXmlFileName"),String)
            End Get
            Set
                Me("MSP07ActivitiesLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07ActivitiesLastXMLFileLocation() As String
            Get
                Return CType(Me("MSP07ActivitiesLastXMLFileLocation"),String)
            End Get
            Set
                Me("MSP07ActivitiesLastXMLFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ID")>  _
        Public Property MSP07ActivityIDName() As String
            Get
                Return CType(Me("MSP07ActivityIDName"),String)
            End Get
            Set
                Me("MSP07ActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UID")>  _
        Public Property MSP07ActivityUidName() As String
            Get
                Return CType(Me("MSP07ActivityUidName"),String)
            End Get
            Set
                Me("MSP07ActivityUidName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property MSP07ActivityDescriptionName() As String
            Get
                Return CType(Me("MSP07ActivityDescriptionName"),String)
            End Get
            Set
                Me("MSP07ActivityDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Duration")>  _
        Public Property MSP07PlannedDurationName() As String
            Get
                Return CType(Me("MSP07PlannedDurationName"),String)
            End Get
            Set
                Me("MSP07PlannedDurationName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DurationFormat")>  _
        Public Property MSP07ActivityDurationTypeName() As String
            Get
                Return CType(Me("MSP07ActivityDurationTypeName"),String)
            End Get
            Set
                Me("MSP07ActivityDurationTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CreateDate")>  _
        Public Property MSP07ActivityCreatedDateName() As String
            Get
                Return CType(Me("MSP07ActivityCreatedDateName"),String)
            End Get
            Set
                Me("MSP07ActivityCreatedDateName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RemainingDuration")>  _
        Public Property MSP07RemainingDurationName() As String
            Get
                Return CType(Me("MSP07RemainingDurationName"),String)
            End Get
            Set
                Me("MSP07RemainingDurationName") = value
            End Set
        End Property

        ''' <summary>
        ''' Holds an eMSP07DurationUnits value. 0 is no member of it, and with 0 the task reader
        ''' rejects every task that has a duration ("Invalid Duration Format"). The reader stores
        ''' planned and remaining durations in minutes, so the default is Minutes (3).
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property MSP07ActivityDurationUnits() As Integer
            Get
                Return CType(Me("MSP07ActivityDurationUnits"),Integer)
            End Get
            Set
                Me("MSP07ActivityDurationUnits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Start")>  _
        Public Property MSP07PlannedStartName() As String
            Get
                Return CType(Me("MSP07PlannedStartName"),String)
            End Get
            Set
                Me("MSP07PlannedStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Finish")>  _
        Public Property MSP07PlannedFinishName() As String
            Get
                Return CType(Me("MSP07PlannedFinishName"),String)
            End Get
            Set
                Me("MSP07PlannedFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ActualStart")>  _
        Public Property MSP07ActualStartName() As String
            Get
                Return CType(Me("MSP07ActualStartName"),String)
            End Get
            Set
                Me("MSP07ActualStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ActualFinish")>  _
        Public Property MSP07ActualFinishName() As String
            Get
                Return CType(Me("MSP07ActualFinishName"),String)
            End Get
            Set
                Me("MSP07ActualFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PredecessorLink")>  _
        Public Property MSP07PredecessorLinkName() As String
            Get
                Return CType(Me("MSP07PredecessorLinkName"),String)
            End Get
            Set
                Me("MSP07PredecessorLinkName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UID")>  _
        Public Property MSP07PredecessorUIDName() As String
            Get
                Return CType(Me("MSP07PredecessorUIDName"),String)
            End Get
            Set
                Me("MSP07PredecessorUIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Type")>  _
        Public Property MSP07PredecessorLinkTypeName() As String
            Get
                Return CType(Me("MSP07PredecessorLinkTypeName"),String)
            End Get
            Set
                Me("MSP07PredecessorLinkTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LinkLag")>  _
        Public Property MSP07PredecessorLinkLagName() As String
            Get
                Return CType(Me("MSP07PredecessorLinkLagName"),String)
            End Get
            Set
                Me("MSP07PredecessorLinkLagName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LagFormat")>  _
        Public Property MSP07PredecessorLagFormatName() As String
            Get
                Return CType(Me("MSP07PredecessorLagFormatName"),String)
            End Get
            Set
                Me("MSP07PredecessorLagFormatName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CalendarUID")>  _
        Public Property MSP07ActivityCalendarIDName() As String
            Get
                Return CType(Me("MSP07ActivityCalendarIDName"),String)
            End Get
            Set
                Me("MSP07ActivityCalendarIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BCWS")>  _
        Public Property MSP07ActivityPlannedValueName() As String
            Get
                Return CType(Me("MSP07ActivityPlannedValueName"),String)
            End Get
            Set
                Me("MSP07ActivityPlannedValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BCWP")>  _
        Public Property MSP07ActivityEarnedValueName() As String
            Get
                Return CType(Me("MSP07ActivityEarnedValueName"),String)
            End Get
            Set
                Me("MSP07ActivityEarnedValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ACWP")>  _
        Public Property MSP07ActivityActualCostName() As String
            Get
                Return CType(Me("MSP07ActivityActualCostName"),String)
            End Get
            Set
                Me("MSP07ActivityActualCostName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Milestone")>  _
        Public Property MSP07ActivityMilestoneName() As String
            Get
                Return CType(Me("MSP07ActivityMilestoneName"),String)
            End Get
            Set
                Me("MSP07ActivityMilestoneName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Summary")>  _
        Public Property MSP07ActivitySummaryName() As String
            Get
                Return CType(Me("MSP07ActivitySummaryName"),String)
            End Get
            Set
                Me("MSP07ActivitySummaryName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tasks")>  _
        Public Property MSP07ActivitiesRecordName() As String
            Get
                Return CType(Me("MSP07ActivitiesRecordName"),String)
            End Get
            Set
                Me("MSP07ActivitiesRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendars")>  _
        Public Property MSP07CalendarsRecordName() As String
            Get
                Return CType(Me("MSP07CalendarsRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarsRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendar")>  _
        Public Property MSP07CalendarRecordName() As String
            Get
                Return CType(Me("MSP07CalendarRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MSP07CalendarsXMLDataLocation() As Integer
            Get
                Return CType(Me("MSP07CalendarsXMLDataLocation"),Integer)
            End Get
            Set
                Me("MSP07CalendarsXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property MSP07CalendarDescriptionName() As String
            Get
                Return CType(Me("MSP07CalendarDescriptionName"),String)
            End Get
            Set
                Me("MSP07CalendarDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IsBaseCalendar")>  _
        Public Property MSP07CalendarIsDefaultFlagName() As String
            Get
                Return CType(Me("MSP07CalendarIsDefaultFlagName"),String)
            End Get
            Set
                Me("MSP07CalendarIsDefaultFlagName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BaseCalendarUID")>  _
        Public Property MSP07CalendarDefaultIDName() As String
            Get
                Return CType(Me("MSP07CalendarDefaultIDName"),String)
            End Get
            Set
                Me("MSP07CalendarDefaultIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WeekDays")>  _
        Public Property MSP07CalendarWeekDaysRecordName() As String
            Get
                Return CType(Me("MSP07CalendarWeekDaysRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarWeekDaysRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WeekDay")>  _
        Public Property MSP07CalendarWeekDayRecordName() As String
            Get
                Return CType(Me("MSP07CalendarWeekDayRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarWeekDayRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DayType")>  _
        Public Property MSP07CalendarWeekDayTypeName() As String
            Get
                Return CType(Me("MSP07CalendarWeekDayTypeName"),String)
            End Get
            Set
                Me("MSP07CalendarWeekDayTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkingTimes")>  _
        Public Property MSP07CalendarWorkTimesRecordName() As String
            Get
                Return CType(Me("MSP07CalendarWorkTimesRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarWorkTimesRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkTime")>  _
        Public Property MSP07CalendarWorkTimeRecordName() As String
            Get
                Return CType(Me("MSP07CalendarWorkTimeRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarWorkTimeRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FromTime")>  _
        Public Property MSP07CalendarWorkTimeStartName() As String
            Get
                Return CType(Me("MSP07CalendarWorkTimeStartName"),String)
            End Get
            Set
                Me("MSP07CalendarWorkTimeStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ToTime")>  _
        Public Property MSP07CalendarWorkTimeFinishName() As String
            Get
                Return CType(Me("MSP07CalendarWorkTimeFinishName"),String)
            End Get
            Set
                Me("MSP07CalendarWorkTimeFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DayWorking")>  _
        Public Property MSP07CalendarIsWorkDayName() As String
            Get
                Return CType(Me("MSP07CalendarIsWorkDayName"),String)
            End Get
            Set
                Me("MSP07CalendarIsWorkDayName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MSP07CalendarsLastXmlFileLocation() As String
            Get
                Return CType(Me("MSP07CalendarsLastXmlFileLocation"),String)
            End Get
            Set
                Me("MSP07CalendarsLastXmlFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Exceptions")>  _
        Public Property MSP07CalendarExceptionsRecordName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionsRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionsRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Exception")>  _
        Public Property MSP07CalendarExceptionRecordName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionRecordName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TimePeriod")>  _
        Public Property MSP07CalendarExceptionTimePeriodName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionTimePeriodName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionTimePeriodName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FromDate")>  _
        Public Property MSP07CalendarExceptionTimePeriodFromName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionTimePeriodFromName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionTimePeriodFromName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ToDate")>  _
        Public Property MSP07CalendarExceptionTimePeriodToName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionTimePeriodToName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionTimePeriodToName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Type")>  _
        Public Property MSP07CalendarExceptionTypeName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionTypeName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DayWorking")>  _
        Public Property MSP07CalendarExceptionWorkDayName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionWorkDayName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionWorkDayName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkingTimes")>  _
        Public Property MSP07CalendarExceptionWorkingTimesName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionWorkingTimesName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionWorkingTimesName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkingTime")>  _
        Public Property MSP07CalendarExceptionWorkingTimeName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionWorkingTimeName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionWorkingTimeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FromTime")>  _
        Public Property MSP07CalendarExceptionWorkingTimeFromName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionWorkingTimeFromName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionWorkingTimeFromName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ToTime")>  _
        Public Property MSP07CalendarExceptionWorkingTimeToName() As String
            Get
                Return CType(Me("MSP07CalendarExceptionWorkingTimeToName"),String)
            End Get
            Set
                Me("MSP07CalendarExceptionWorkingTimeToName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MSP07PredecessorsXMLDataLocation() As Integer
            Get
                Return CType(Me("MSP07PredecessorsXMLDataLocation"),Integer)
            End Get
            Set
                Me("MSP07PredecessorsXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MSP07PredecessorIncludeRelationships() As Boolean
            Get
                Return CType(Me("MSP07PredecessorIncludeRelationships"),Boolean)
            End Get
            Set
                Me("MSP07PredecessorIncludeRelationships") = value
            End Set
        End Property
    End Class
End Namespace
