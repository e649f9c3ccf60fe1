Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Activity")>  _
        Public Property P6ActivityRecordName() As String
            Get
                Return CType(Me("P6ActivityRecordName"),String)
            End Get
            Set
                Me("P6ActivityRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3SuccessorsXMLDataLocation() As Integer
            Get
                Return CType(Me("P3SuccessorsXMLDataLocation"),Integer)
            End Get
            Set
                Me("P3SuccessorsXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3CodesXMLDataLocation() As Integer
            Get
                Return CType(Me("P3CodesXMLDataLocation"),Integer)
            End Get
            Set
                Me("P3CodesXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3CalendarsXMLDataLocation() As Integer
            Get
                Return CType(Me("P3CalendarsXMLDataLocation"),Integer)
            End Get
            Set
                Me("P3CalendarsXMLDataLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ActivitiesLastXmlFileName() As String
            Get
                Return CType(Me("P3ActivitiesLastXmlFileName"),String)
            End Get
            Set
                Me("P3ActivitiesLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3ActivitiesLastXMLFileLocation() As String
            Get
                Return CType(Me("P3ActivitiesLastXMLFileLocation"),String)
            End Get
            Set
                Me("P3ActivitiesLastXMLFileLocation") = value
            End Set
        End Property

        ''' <summary>
        ''' The P3 XML rows name their fields as the P3 tables do (ACT, TITLE, OD, RD, ES, EF, AS, AF;
        ''' see MainModule.DisplayXMLActivities). The map form's designer text ("ID", "Description")
        ''' names no element of such a row, so the defaults are the P3 field names.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ACT")>  _
        Public Property P3ActivityIDName() As String
            Get
                Return CType(Me("P3ActivityIDName"),String)
            End Get
            Set
                Me("P3ActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TITLE")>  _
        Public Property P3ActivityDescriptionName() As String
            Get
                Return CType(Me("P3ActivityDescriptionName"),String)
            End Get
            Set
                Me("P3ActivityDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OD")>  _
        Public Property P3OriginalDurationName() As String
            Get
                Return CType(Me("P3OriginalDurationName"),String)
            End Get
            Set
                Me("P3OriginalDurationName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RD")>  _
        Public Property P3RemainingDurationName() As String
            Get
                Return CType(Me("P3RemainingDurationName"),String)
            End Get
            Set
                Me("P3RemainingDurationName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ES")>  _
        Public Property P3EarlyStartName() As String
            Get
                Return CType(Me("P3EarlyStartName"),String)
            End Get
            Set
                Me("P3EarlyStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AS")>  _
        Public Property P3ActualStartName() As String
            Get
                Return CType(Me("P3ActualStartName"),String)
            End Get
            Set
                Me("P3ActualStartName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EF")>  _
        Public Property P3EarlyFinishName() As String
            Get
                Return CType(Me("P3EarlyFinishName"),String)
            End Get
            Set
                Me("P3EarlyFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AF")>  _
        Public Property P3ActualFinishName() As String
            Get
                Return CType(Me("P3ActualFinishName"),String)
            End Get
            Set
                Me("P3ActualFinishName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3UseDescriptionFieldNCharactersForGrouping() As Integer
            Get
                Return CType(Me("P3UseDescriptionFieldNCharactersForGrouping"),Integer)
            End Get
            Set
                Me("P3UseDescriptionFieldNCharactersForGrouping") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P3ActivityIDFromField() As Integer
            Get
                Return CType(Me("P3ActivityIDFromField"),Integer)
            End Get
            Set
                Me("P3ActivityIDFromField") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3ActivityIDUseSubFields() As Boolean
            Get
                Return CType(Me("P3ActivityIDUseSubFields"),Boolean)
            End Get
            Set
                Me("P3ActivityIDUseSubFields") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3GroupByActivityIDSubFields1() As Boolean
            Get
                Return CType(Me("P3GroupByActivityIDSubFields1"),Boolean)
            End Get
            Set
                Me("P3GroupByActivityIDSubFields1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3GroupByActivityIDSubFields2() As Boolean
            Get
                Return CType(Me("P3GroupByActivityIDSubFields2"),Boolean)
            End Get
            Set
                Me("P3GroupByActivityIDSubFields2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3GroupByActivityIDSubFields3() As Boolean
            Get
                Return CType(Me("P3GroupByActivityIDSubFields3"),Boolean)
            End Get
            Set
                Me("P3GroupByActivityIDSubFields3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3GroupByActivityIDSubFields4() As Boolean
            Get
                Return CType(Me("P3GroupByActivityIDSubFields4"),Boolean)
            End Get
            Set
                Me("P3GroupByActivityIDSubFields4") = value
            End Set
        End Property

        ''' <summary>
        ''' The sub-field positions go straight into the map form's NumericUpDown boxes (start 1 to 9, end of
        ''' field 2 from 2, ends of fields 3 and 4 from 3, up to 10); 0 is out of range there and is no
        ''' position for Mid$. The defaults split a 10-character ID into characters 1, 2, 3 and 4-10, as the
        ''' P6 sub-field 4 defaults do.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P3ActivityIDSubField1EndPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField1EndPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField1EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P3ActivityIDSubField1GroupLevel() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField1GroupLevel"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField1GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P3ActivityIDSubField1StartPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField1StartPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField1StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P3ActivityIDSubField2EndPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField2EndPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField2EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P3ActivityIDSubField2GroupLevel() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField2GroupLevel"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField2GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P3ActivityIDSubField2StartPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField2StartPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField2StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P3ActivityIDSubField3EndPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField3EndPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField3EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P3ActivityIDSubField3GroupLevel() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField3GroupLevel"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField3GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P3ActivityIDSubField3StartPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField3StartPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField3StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property P3ActivityIDSubField4EndPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField4EndPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField4EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property P3ActivityIDSubField4GroupLevel() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField4GroupLevel"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField4GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property P3ActivityIDSubField4StartPos() As Integer
            Get
                Return CType(Me("P3ActivityIDSubField4StartPos"),Integer)
            End Get
            Set
                Me("P3ActivityIDSubField4StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3SuccessorIncludeRelationships() As Boolean
            Get
                Return CType(Me("P3SuccessorIncludeRelationships"),Boolean)
            End Get
            Set
                Me("P3SuccessorIncludeRelationships") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3SuccessorsLastXmlFileName() As String
            Get
                Return CType(Me("P3SuccessorsLastXmlFileName"),String)
            End Get
            Set
                Me("P3SuccessorsLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3SuccessorsLastXMLFileLocation() As String
            Get
                Return CType(Me("P3SuccessorsLastXMLFileLocation"),String)
            End Get
            Set
                Me("P3SuccessorsLastXMLFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Row")>  _
        Public Property P3SuccessorRecordName() As String
            Get
                Return CType(Me("P3SuccessorRecordName"),String)
            End Get
            Set
                Me("P3SuccessorRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ACT")>  _
        Public Property P3SuccessorPredecessorActivityIDName() As String
            Get
                Return CType(Me("P3SuccessorPredecessorActivityIDName"),String)
            End Get
            Set
                Me("P3SuccessorPredecessorActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SUC")>  _
        Public Property P3SuccessorActivityIDName() As String
            Get
                Return CType(Me("P3SuccessorActivityIDName"),String)
            End Get
            Set
                Me("P3SuccessorActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("REL")>  _
        Public Property P3SuccessorRelationTypeName() As String
            Get
                Return CType(Me("P3SuccessorRelationTypeName"),String)
            End Get
            Set
                Me("P3SuccessorRelationTypeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LAG")>  _
        Public Property P3SuccessorRelationLagDaysName() As String
            Get
                Return CType(Me("P3SuccessorRelationLagDaysName"),String)
            End Get
            Set
                Me("P3SuccessorRelationLagDaysName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P3CodeIncludeActivityCodes() As Boolean
            Get
                Return CType(Me("P3CodeIncludeActivityCodes"),Boolean)
            End Get
            Set
                Me("P3CodeIncludeActivityCodes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3CodesLastXmlFileName() As String
            Get
                Return CType(Me("P3CodesLastXmlFileName"),String)
            End Get
            Set
                Me("P3CodesLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P3CodesLastXmlFileLocation() As String
            Get
                Return CType(Me("P3CodesLastXmlFileLocation"),String)
            End Get
            Set
                Me("P3CodesLastXmlFileLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Code")>  _
        Public Property P3CodeRecordName() As String
            Get
                Return CType(Me("P3CodeRecordName"),String)
            End Get
            Set
                Me("P3CodeRecordName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ID")>  _
        Public Property P3CodeActivityIDName() As String
            Get
                Return CType(Me("P3CodeActivityIDName"),String)
            End Get
            Set
                Me("P3CodeActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Code")>  _
        Public Property P3CodeActivityCodeName() As String
            Get
                Return CType(Me("P3CodeActivityCodeName"),String)
            End Get
            Set
                Me("P3CodeActivityCodeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Value")>  _
        Public Property P3CodeActivityCodeValueName() As String
            Get
                Return CType(Me("P3CodeActivityCodeValueName"),String)
            End Get
            Set
                Me("P3CodeActivityCodeValueName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Description")>  _
        Public Property P3CodeActivityCodeDescriptionName() As String
            Get
                Return CType(Me("P3CodeActivityCodeDescriptionName"),String)
            End Get
            Set
                Me("P3CodeActivityCodeDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property ColorChartBandLineEnd() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartBandLineEnd"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartBandLineEnd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("205")>  _
        Public Property ColorChartBandLineEndTransparency() As Integer
            Get
                Return CType(Me("ColorChartBandLineEndTransparency"),Integer)
            End Get
            Set
                Me("ColorChartBandLineEndTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Purple")>  _
        Public Property ColorChartBandLineToParent() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartBandLineToParent"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartBandLineToParent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("175")>  _
        Public Property ColorChartBandLineToParentTransparency() As Integer
            Get
                Return CType(Me("ColorChartBandLineToParentTransparency"),Integer)
            End Get
            Set
                Me("ColorChartBandLineToParentTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Yellow")>  _
        Public Property ColorChartBandSelected() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartBandSelected"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartBandSelected") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("125")>  _
        Public Property ColorChartBandSelectedTransparency() As Integer
            Get
                Return CType(Me("ColorChartBandSelectedTransparency"),Integer)
            End Get
            Set
                Me("ColorChartBandSelectedTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Orange")>  _
        Public Property ColorChartBandActive() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartBandActive"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartBandActive") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("125")>  _
        Public Property ColorChartBandActiveTransparency() As Integer
            Get
                Return CType(Me("ColorChartBandActiveTransparency"),Integer)
            End Get
            Set
                Me("ColorChartBandActiveTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowBandLineToParent() As Boolean
            Get
                Return CType(Me("ChartShowBandLineToParent"),Boolean)
            End Get
            Set
                Me("ChartShowBandLineToParent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.06")>  _
        Public Property BandDefaultBarWidthInches() As Single
            Get
                Return CType(Me("BandDefaultBarWidthInches"),Single)
            End Get
            Set
                Me("BandDefaultBarWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.06")>  _
        Public Property BandDefaultBarEndWidthInches() As Single
            Get
                Return CType(Me("BandDefaultBarEndWidthInches"),Single)
            End Get
            Set
                Me("BandDefaultBarEndWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.04")>  _
        Public Property BandDefaultParentLineWidthInches() As Single
            Get
                Return CType(Me("BandDefaultParentLineWidthInches"),Single)
            End Get
            Set
                Me("BandDefaultParentLineWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dash")>  _
        Public Property BandDefaultBarDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("BandDefaultBarDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("BandDefaultBarDashStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property BandDefaultBarEndDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("BandDefaultBarEndDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("BandDefaultBarEndDashStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DashDotDot")>  _
        Public Property BandDefaultParentLineDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("BandDefaultParentLineDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("BandDefaultParentLineDashStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.3")>  _
        Public Property BandDefaultBarEndHeightInches() As Single
            Get
                Return CType(Me("BandDefaultBarEndHeightInches"),Single)
            End Get
            Set
                Me("BandDefaultBarEndHeightInches") = value
            End Set
        End Property

        ''' <summary>
        ''' frmBandNew keeps a typed length only when it is more than 7 days, so the default is above 7.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property BandDefaultNewBarLengthDays() As Integer
            Get
                Return CType(Me("BandDefaultNewBarLengthDays"),Integer)
            End Get
            Set
                Me("BandDefaultNewBarLengthDays") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ShadowProjectLastFileName() As String
            Get
                Return CType(Me("ShadowProjectLastFileName"),String)
            End Get
            Set
                Me("ShadowProjectLastFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ShadowProjectLastFileNameFullPath() As String
            Get
                Return CType(Me("ShadowProjectLastFileNameFullPath"),String)
            End Get
            Set
                Me("ShadowProjectLastFileNameFullPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ShadowProjectLastFilePath() As String
            Get
                Return CType(Me("ShadowProjectLastFilePath"),String)
            End Get
            Set
                Me("ShadowProjectLastFilePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PelvaVan")>  _
        Public Property DalreliaProcessName() As String
            Get
                Return CType(Me("DalreliaProcessName"),String)
            End Get
            Set
                Me("DalreliaProcessName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property TaskDefaultSelectionHeightInches() As Single
            Get
                Return CType(Me("TaskDefaultSelectionHeightInches"),Single)
            End Get
            Set
                Me("TaskDefaultSelectionHeightInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ActiveCaption")>  _
        Public Property ColorChartShadowTaskColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartShadowTaskColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartShadowTaskColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property ColorChartShadowTaskTransparency() As Integer
            Get
                Return CType(Me("ColorChartShadowTaskTransparency"),Integer)
            End Get
            Set
                Me("ColorChartShadowTaskTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.12")>  _
        Public Property TaskDefaultShadowStatusOffsetInches() As Single
            Get
                Return CType(Me("TaskDefaultShadowStatusOffsetInches"),Single)
            End Get
            Set
                Me("TaskDefaultShadowStatusOffsetInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property TaskDefaultHeightLightHeightInches() As Single
            Get
                Return CType(Me("TaskDefaultHeightLightHeightInches"),Single)
            End Get
            Set
                Me("TaskDefaultHeightLightHeightInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia XSD Files (*.xsd)|*.xsd|All Files (*.*)|*.*")>  _
        Public Property DalreliaXmlSchemaFilters() As String
            Get
                Return CType(Me("DalreliaXmlSchemaFilters"),String)
            End Get
            Set
                Me("DalreliaXmlSchemaFilters") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MediumBlue")>  _
        Public Property AccountingPlannedLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("AccountingPlannedLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AccountingPlannedLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.04")>  _
        Public Property AccountingPlannedLineWidthInches() As Single
            Get
                Return CType(Me("AccountingPlannedLineWidthInches"),Single)
            End Get
            Set
                Me("AccountingPlannedLineWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property AccountingPlannedLineDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("AccountingPlannedLineDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("AccountingPlannedLineDashStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property AccountingEarnedLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("AccountingEarnedLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AccountingEarnedLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.04")>  _
        Public Property AccountingEarnedLineWidthInches() As Single
            Get
                Return CType(Me("AccountingEarnedLineWidthInches"),Single)
            End Get
            Set
                Me("AccountingEarnedLineWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property AccountingEarnedLineDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("AccountingEarnedLineDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("AccountingEarnedLineDashStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property AccountingPlannedLineColorTransparency() As Integer
            Get
                Return CType(Me("AccountingPlannedLineColorTransparency"),Integer)
            End Get
            Set
                Me("AccountingPlannedLineColorTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property AccountingEarnedLineColorTransparency() As Integer
            Get
                Return CType(Me("AccountingEarnedLineColorTransparency"),Integer)
            End Get
            Set
                Me("AccountingEarnedLineColorTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property AccountingActualLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("AccountingActualLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AccountingActualLineColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.04")>  _
        Public Property AccountingActualLineWidthInches() As Single
            Get
                Return CType(Me("AccountingActualLineWidthInches"),Single)
            End Get
            Set
                Me("AccountingActualLineWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property AccountingActualLineDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("AccountingActualLineDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("AccountingActualLineDashStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property AccountingActualLineColorTransparency() As Integer
            Get
                Return CType(Me("AccountingActualLineColorTransparency"),Integer)
            End Get
            Set
                Me("AccountingActualLineColorTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShadowDisplayActivitiesEarly() As Boolean
            Get
                Return CType(Me("ShadowDisplayActivitiesEarly"),Boolean)
            End Get
            Set
                Me("ShadowDisplayActivitiesEarly") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShadowDisplayActivitiesDelayed() As Boolean
            Get
                Return CType(Me("ShadowDisplayActivitiesDelayed"),Boolean)
            End Get
            Set
                Me("ShadowDisplayActivitiesDelayed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShadowDisplayActivitiesOK() As Boolean
            Get
                Return CType(Me("ShadowDisplayActivitiesOK"),Boolean)
            End Get
            Set
                Me("ShadowDisplayActivitiesOK") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShadowDisplayActivitiesAdded() As Boolean
            Get
                Return CType(Me("ShadowDisplayActivitiesAdded"),Boolean)
            End Get
            Set
                Me("ShadowDisplayActivitiesAdded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShadowDisplayActivitiesDeleted() As Boolean
            Get
                Return CType(Me("ShadowDisplayActivitiesDeleted"),Boolean)
            End Get
            Set
                Me("ShadowDisplayActivitiesDeleted") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt")>  _
        Public Property ShadowTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ShadowTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ShadowTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MediumBlue")>  _
        Public Property ShadowEarlyColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ShadowEarlyColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ShadowEarlyColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ShadowDelayedColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ShadowDelayedColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ShadowDelayedColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SaddleBrown")>  _
        Public Property ShadowAddedColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ShadowAddedColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ShadowAddedColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkOrange")>  _
        Public Property ShadowDeletedColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ShadowDeletedColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ShadowDeletedColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property ShadowLineWidthInches() As Single
            Get
                Return CType(Me("ShadowLineWidthInches"),Single)
            End Get
            Set
                Me("ShadowLineWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ShadowLineTransparency() As Integer
            Get
                Return CType(Me("ShadowLineTransparency"),Integer)
            End Get
            Set
                Me("ShadowLineTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property ShadowLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("ShadowLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("ShadowLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OnPercentWorkComplete")>  _
        Public Property AccountingDefaultAccrualMethodTask() As Global.Dalrelia.DalreliaGeneral.eAccrualMethod
            Get
                Return CType(Me("AccountingDefaultAccrualMethodTask"),Global.Dalrelia.DalreliaGeneral.eAccrualMethod)
            End Get
            Set
                Me("AccountingDefaultAccrualMethodTask") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property AccountingDefaultAccountingMethod() As Integer
            Get
                Return CType(Me("AccountingDefaultAccountingMethod"),Integer)
            End Get
            Set
                Me("AccountingDefaultAccountingMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Courier New, 12pt")>  _
        Public Property AccountingPlannedTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("AccountingPlannedTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("AccountingPlannedTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Courier New, 12pt")>  _
        Public Property AccountingEarnedTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("AccountingEarnedTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("AccountingEarnedTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Courier New, 12pt")>  _
        Public Property AccountingActualTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("AccountingActualTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("AccountingActualTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MediumBlue")>  _
        Public Property AccountingPlannedTextColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("AccountingPlannedTextColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AccountingPlannedTextColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property AccountingEarnedTextColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("AccountingEarnedTextColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AccountingEarnedTextColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property AccountingActualTextColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("AccountingActualTextColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AccountingActualTextColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AccountingDrawChartPlanned() As Boolean
            Get
                Return CType(Me("AccountingDrawChartPlanned"),Boolean)
            End Get
            Set
                Me("AccountingDrawChartPlanned") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AccountingDrawChartEarned() As Boolean
            Get
                Return CType(Me("AccountingDrawChartEarned"),Boolean)
            End Get
            Set
                Me("AccountingDrawChartEarned") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AccountingDrawChartActual() As Boolean
            Get
                Return CType(Me("AccountingDrawChartActual"),Boolean)
            End Get
            Set
                Me("AccountingDrawChartActual") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisplayBandWbsIds() As Boolean
            Get
                Return CType(Me("DisplayBandWbsIds"),Boolean)
            End Get
            Set
                Me("DisplayBandWbsIds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property P6WbsNameName() As String
            Get
                Return CType(Me("P6WbsNameName"),String)
            End Get
            Set
                Me("P6WbsNameName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ObjectId")>  _
        Public Property P6WbsIdName() As String
            Get
                Return CType(Me("P6WbsIdName"),String)
            End Get
            Set
                Me("P6WbsIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OBSObjectId")>  _
        Public Property P6WbsObsIdName() As String
            Get
                Return CType(Me("P6WbsObsIdName"),String)
            End Get
            Set
                Me("P6WbsObsIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ParentObjectId")>  _
        Public Property P6WbsParentIdName() As String
            Get
                Return CType(Me("P6WbsParentIdName"),String)
            End Get
            Set
                Me("P6WbsParentIdName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SequenceNumber")>  _
        Public Property P6WbsSequenceNumberName() As String
            Get
                Return CType(Me("P6WbsSequenceNumberName"),String)
            End Get
            Set
                Me("P6WbsSequenceNumberName") = value
            End Set
        End Property
    End Class
End Namespace
