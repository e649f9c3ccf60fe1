Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property P6ActivityIDSubField4EndPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField4EndPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField4EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property P6ActivityIDSubField4GroupLevel() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField4GroupLevel"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField4GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property P6ActivityIDSubField4StartPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField4StartPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField4StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6ActivityIDUseSubFields() As Boolean
            Get
                Return CType(Me("P6ActivityIDUseSubFields"),Boolean)
            End Get
            Set
                Me("P6ActivityIDUseSubFields") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ActualFinishDate")>  _
        Public Property P6ActualFinishName() As String
            Get
                Return CType(Me("P6ActualFinishName"),String)
            End Get
            Set
                Me("P6ActualFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ActualStartDate")>  _
        Public Property P6ActualStartName() As String
            Get
                Return CType(Me("P6ActualStartName"),String)
            End Get
            Set
                Me("P6ActualStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6Code1Name() As String
            Get
                Return CType(Me("P6Code1Name"),String)
            End Get
            Set
                Me("P6Code1Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6Code2Name() As String
            Get
                Return CType(Me("P6Code2Name"),String)
            End Get
            Set
                Me("P6Code2Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6Code3Name() As String
            Get
                Return CType(Me("P6Code3Name"),String)
            End Get
            Set
                Me("P6Code3Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6Code4Name() As String
            Get
                Return CType(Me("P6Code4Name"),String)
            End Get
            Set
                Me("P6Code4Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6Code5Name() As String
            Get
                Return CType(Me("P6Code5Name"),String)
            End Get
            Set
                Me("P6Code5Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6Code6Name() As String
            Get
                Return CType(Me("P6Code6Name"),String)
            End Get
            Set
                Me("P6Code6Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Description")>  _
        Public Property P6CodeActivityCodeDescriptionName() As String
            Get
                Return CType(Me("P6CodeActivityCodeDescriptionName"),String)
            End Get
            Set
                Me("P6CodeActivityCodeDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CodeValue")>  _
        Public Property P6CodeActivityCodeValueName() As String
            Get
                Return CType(Me("P6CodeActivityCodeValueName"),String)
            End Get
            Set
                Me("P6CodeActivityCodeValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ObjectID")>  _
        Public Property P6CodeActivityCodeIDName() As String
            Get
                Return CType(Me("P6CodeActivityCodeIDName"),String)
            End Get
            Set
                Me("P6CodeActivityCodeIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6CodeIncludeActivityCodes() As Boolean
            Get
                Return CType(Me("P6CodeIncludeActivityCodes"),Boolean)
            End Get
            Set
                Me("P6CodeIncludeActivityCodes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ActivityCode")>  _
        Public Property P6CodeRecordName() As String
            Get
                Return CType(Me("P6CodeRecordName"),String)
            End Get
            Set
                Me("P6CodeRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6CodesLastXmlFileLocation() As String
            Get
                Return CType(Me("P6CodesLastXmlFileLocation"),String)
            End Get
            Set
                Me("P6CodesLastXmlFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6CodesLastXmlFileName() As String
            Get
                Return CType(Me("P6CodesLastXmlFileName"),String)
            End Get
            Set
                Me("P6CodesLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PlannedFinishDate")>  _
        Public Property P6PlannedFinishName() As String
            Get
                Return CType(Me("P6PlannedFinishName"),String)
            End Get
            Set
                Me("P6PlannedFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PlannedStartDate")>  _
        Public Property P6PlannedStartName() As String
            Get
                Return CType(Me("P6PlannedStartName"),String)
            End Get
            Set
                Me("P6PlannedStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6GroupByActivityIDSubFields1() As Boolean
            Get
                Return CType(Me("P6GroupByActivityIDSubFields1"),Boolean)
            End Get
            Set
                Me("P6GroupByActivityIDSubFields1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6GroupByActivityIDSubFields2() As Boolean
            Get
                Return CType(Me("P6GroupByActivityIDSubFields2"),Boolean)
            End Get
            Set
                Me("P6GroupByActivityIDSubFields2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6GroupByActivityIDSubFields3() As Boolean
            Get
                Return CType(Me("P6GroupByActivityIDSubFields3"),Boolean)
            End Get
            Set
                Me("P6GroupByActivityIDSubFields3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6GroupByActivityIDSubFields4() As Boolean
            Get
                Return CType(Me("P6GroupByActivityIDSubFields4"),Boolean)
            End Get
            Set
                Me("P6GroupByActivityIDSubFields4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6GroupLevel1() As Integer
            Get
                Return CType(Me("P6GroupLevel1"),Integer)
            End Get
            Set
                Me("P6GroupLevel1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6GroupLevel2() As Integer
            Get
                Return CType(Me("P6GroupLevel2"),Integer)
            End Get
            Set
                Me("P6GroupLevel2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6GroupLevel3() As Integer
            Get
                Return CType(Me("P6GroupLevel3"),Integer)
            End Get
            Set
                Me("P6GroupLevel3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6GroupLevel4() As Integer
            Get
                Return CType(Me("P6GroupLevel4"),Integer)
            End Get
            Set
                Me("P6GroupLevel4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6GroupLevel5() As Integer
            Get
                Return CType(Me("P6GroupLevel5"),Integer)
            End Get
            Set
                Me("P6GroupLevel5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6GroupLevel6() As Integer
            Get
                Return CType(Me("P6GroupLevel6"),Integer)
            End Get
            Set
                Me("P6GroupLevel6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PlannedDuration")>  _
        Public Property P6PlannedDurationName() As String
            Get
                Return CType(Me("P6PlannedDurationName"),String)
            End Get
            Set
                Me("P6PlannedDurationName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RemainingDuration")>  _
        Public Property P6RemainingDurationName() As String
            Get
                Return CType(Me("P6RemainingDurationName"),String)
            End Get
            Set
                Me("P6RemainingDurationName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SuccessorActivityObjectId")>  _
        Public Property P6SuccessorActivityIDName() As String
            Get
                Return CType(Me("P6SuccessorActivityIDName"),String)
            End Get
            Set
                Me("P6SuccessorActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P6SuccessorIncludeRelationships() As Boolean
            Get
                Return CType(Me("P6SuccessorIncludeRelationships"),Boolean)
            End Get
            Set
                Me("P6SuccessorIncludeRelationships") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PredecessorActivityObjectId")>  _
        Public Property P6SuccessorPredecessorActivityIDName() As String
            Get
                Return CType(Me("P6SuccessorPredecessorActivityIDName"),String)
            End Get
            Set
                Me("P6SuccessorPredecessorActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Relationship")>  _
        Public Property P6SuccessorRecordName() As String
            Get
                Return CType(Me("P6SuccessorRecordName"),String)
            End Get
            Set
                Me("P6SuccessorRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lag")>  _
        Public Property P6SuccessorRelationLagDaysName() As String
            Get
                Return CType(Me("P6SuccessorRelationLagDaysName"),String)
            End Get
            Set
                Me("P6SuccessorRelationLagDaysName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Type")>  _
        Public Property P6SuccessorRelationTypeName() As String
            Get
                Return CType(Me("P6SuccessorRelationTypeName"),String)
            End Get
            Set
                Me("P6SuccessorRelationTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6SuccessorsLastXMLFileLocation() As String
            Get
                Return CType(Me("P6SuccessorsLastXMLFileLocation"),String)
            End Get
            Set
                Me("P6SuccessorsLastXMLFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6SuccessorsLastXmlFileName() As String
            Get
                Return CType(Me("P6SuccessorsLastXmlFileName"),String)
            End Get
            Set
                Me("P6SuccessorsLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6UseDescriptionFieldNCharactersForGrouping() As Integer
            Get
                Return CType(Me("P6UseDescriptionFieldNCharactersForGrouping"),Integer)
            End Get
            Set
                Me("P6UseDescriptionFieldNCharactersForGrouping") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CodeTypeObjectId")>  _
        Public Property P6CodeActivityCodeTypeIDName() As String
            Get
                Return CType(Me("P6CodeActivityCodeTypeIDName"),String)
            End Get
            Set
                Me("P6CodeActivityCodeTypeIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Code")>  _
        Public Property P6ActivityCodeRecordName() As String
            Get
                Return CType(Me("P6ActivityCodeRecordName"),String)
            End Get
            Set
                Me("P6ActivityCodeRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TypeObjectId")>  _
        Public Property P6ActivityCodeTypeIDName() As String
            Get
                Return CType(Me("P6ActivityCodeTypeIDName"),String)
            End Get
            Set
                Me("P6ActivityCodeTypeIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ValueObjectId")>  _
        Public Property P6ActivityCodeValueIdName() As String
            Get
                Return CType(Me("P6ActivityCodeValueIdName"),String)
            End Get
            Set
                Me("P6ActivityCodeValueIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ValueName")>  _
        Public Property P6ActivityCodeValueName() As String
            Get
                Return CType(Me("P6ActivityCodeValueName"),String)
            End Get
            Set
                Me("P6ActivityCodeValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CalendarObjectId")>  _
        Public Property P6ActivityCalendarIDName() As String
            Get
                Return CType(Me("P6ActivityCalendarIDName"),String)
            End Get
            Set
                Me("P6ActivityCalendarIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DurationType")>  _
        Public Property P6ActivityDurationTypeName() As String
            Get
                Return CType(Me("P6ActivityDurationTypeName"),String)
            End Get
            Set
                Me("P6ActivityDurationTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("GUID")>  _
        Public Property P6ActivityGuidName() As String
            Get
                Return CType(Me("P6ActivityGuidName"),String)
            End Get
            Set
                Me("P6ActivityGuidName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ObjectId")>  _
        Public Property P6ActivityObjectIdName() As String
            Get
                Return CType(Me("P6ActivityObjectIdName"),String)
            End Get
            Set
                Me("P6ActivityObjectIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendar")>  _
        Public Property P6CalendarRecordName() As String
            Get
                Return CType(Me("P6CalendarRecordName"),String)
            End Get
            Set
                Me("P6CalendarRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IsDefault")>  _
        Public Property P6CalendarIsDefaultFlagName() As String
            Get
                Return CType(Me("P6CalendarIsDefaultFlagName"),String)
            End Get
            Set
                Me("P6CalendarIsDefaultFlagName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ObjectId")>  _
        Public Property P6CalendarIdName() As String
            Get
                Return CType(Me("P6CalendarIdName"),String)
            End Get
            Set
                Me("P6CalendarIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("HolidayOrException")>  _
        Public Property P6CalendarHolidayDescriptionName() As String
            Get
                Return CType(Me("P6CalendarHolidayDescriptionName"),String)
            End Get
            Set
                Me("P6CalendarHolidayDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Date")>  _
        Public Property P6CalendarHolidayDateName() As String
            Get
                Return CType(Me("P6CalendarHolidayDateName"),String)
            End Get
            Set
                Me("P6CalendarHolidayDateName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkTime")>  _
        Public Property P6CalendarHolidayWorkTimeRecordName() As String
            Get
                Return CType(Me("P6CalendarHolidayWorkTimeRecordName"),String)
            End Get
            Set
                Me("P6CalendarHolidayWorkTimeRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("StandardWorkWeek")>  _
        Public Property P6CalendarWorkWeekRecordName() As String
            Get
                Return CType(Me("P6CalendarWorkWeekRecordName"),String)
            End Get
            Set
                Me("P6CalendarWorkWeekRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("StandardWorkHours")>  _
        Public Property P6CalendarWorkHoursRecordName() As String
            Get
                Return CType(Me("P6CalendarWorkHoursRecordName"),String)
            End Get
            Set
                Me("P6CalendarWorkHoursRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DayOfWeek")>  _
        Public Property P6CalendarWorkHoursDayOfWeekName() As String
            Get
                Return CType(Me("P6CalendarWorkHoursDayOfWeekName"),String)
            End Get
            Set
                Me("P6CalendarWorkHoursDayOfWeekName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WorkTime")>  _
        Public Property P6CalendarWorkHoursWorkTimeRecordName() As String
            Get
                Return CType(Me("P6CalendarWorkHoursWorkTimeRecordName"),String)
            End Get
            Set
                Me("P6CalendarWorkHoursWorkTimeRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Start")>  _
        Public Property P6CalendarWorkTimeStartName() As String
            Get
                Return CType(Me("P6CalendarWorkTimeStartName"),String)
            End Get
            Set
                Me("P6CalendarWorkTimeStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Finish")>  _
        Public Property P6CalendarWorkTimeFinishName() As String
            Get
                Return CType(Me("P6CalendarWorkTimeFinishName"),String)
            End Get
            Set
                Me("P6CalendarWorkTimeFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6SuccessorsXMLDataLocation() As Integer
            Get
                Return CType(Me("P6SuccessorsXMLDataLocation"),Integer)
            End Get
            Set
                Me("P6SuccessorsXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6CodesXMLDataLocation() As Integer
            Get
                Return CType(Me("P6CodesXMLDataLocation"),Integer)
            End Get
            Set
                Me("P6CodesXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6CalendarsXMLDataLocation() As Integer
            Get
                Return CType(Me("P6CalendarsXMLDataLocation"),Integer)
            End Get
            Set
                Me("P6CalendarsXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6CalendarsLastXmlFileLocation() As String
            Get
                Return CType(Me("P6CalendarsLastXmlFileLocation"),String)
            End Get
            Set
                Me("P6CalendarsLastXmlFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6CalendarsLastXmlFileName() As String
            Get
                Return CType(Me("P6CalendarsLastXmlFileName"),String)
            End Get
            Set
                Me("P6CalendarsLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property P6CalendarsInclude() As Boolean
            Get
                Return CType(Me("P6CalendarsInclude"),Boolean)
            End Get
            Set
                Me("P6CalendarsInclude") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property P6CalendarDescriptionName() As String
            Get
                Return CType(Me("P6CalendarDescriptionName"),String)
            End Get
            Set
                Me("P6CalendarDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("HolidayOrException")>  _
        Public Property P6CalendarHolidayRecordName() As String
            Get
                Return CType(Me("P6CalendarHolidayRecordName"),String)
            End Get
            Set
                Me("P6CalendarHolidayRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ObjectId")>  _
        Public Property P6ActivityUidName() As String
            Get
                Return CType(Me("P6ActivityUidName"),String)
            End Get
            Set
                Me("P6ActivityUidName") = value
            End Set
        End Property
    End Class
End Namespace
