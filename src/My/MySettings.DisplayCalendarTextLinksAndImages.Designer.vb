Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DalreLiaProjectMainFormMaximized() As Boolean
            Get
                Return CType(Me("DalreLiaProjectMainFormMaximized"),Boolean)
            End Get
            Set
                Me("DalreLiaProjectMainFormMaximized") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayTaskNumbers() As Boolean
            Get
                Return CType(Me("DisplayTaskNumbers"),Boolean)
            End Get
            Set
                Me("DisplayTaskNumbers") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisplayTaskActivityIDs() As Boolean
            Get
                Return CType(Me("DisplayTaskActivityIDs"),Boolean)
            End Get
            Set
                Me("DisplayTaskActivityIDs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayTaskNames() As Boolean
            Get
                Return CType(Me("DisplayTaskNames"),Boolean)
            End Get
            Set
                Me("DisplayTaskNames") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayTaskProgress() As Boolean
            Get
                Return CType(Me("DisplayTaskProgress"),Boolean)
            End Get
            Set
                Me("DisplayTaskProgress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property PrintZoneFormStartLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("PrintZoneFormStartLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("PrintZoneFormStartLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CalendarUpdateMaintainDuration() As Boolean
            Get
                Return CType(Me("CalendarUpdateMaintainDuration"),Boolean)
            End Get
            Set
                Me("CalendarUpdateMaintainDuration") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayMarkerLineAnchorLines() As Boolean
            Get
                Return CType(Me("DisplayMarkerLineAnchorLines"),Boolean)
            End Get
            Set
                Me("DisplayMarkerLineAnchorLines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FeatureResourcesEnable() As Boolean
            Get
                Return CType(Me("FeatureResourcesEnable"),Boolean)
            End Get
            Set
                Me("FeatureResourcesEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DebugShowActivitySelectionArea() As Boolean
            Get
                Return CType(Me("DebugShowActivitySelectionArea"),Boolean)
            End Get
            Set
                Me("DebugShowActivitySelectionArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CalendarHideNoWorkDays() As Boolean
            Get
                Return CType(Me("CalendarHideNoWorkDays"),Boolean)
            End Get
            Set
                Me("CalendarHideNoWorkDays") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 6.75pt")>  _
        Public Property CalendarTextSecondFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextSecondFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextSecondFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 6.75pt")>  _
        Public Property CalendarTextMinuteFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextMinuteFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextMinuteFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 6.75pt")>  _
        Public Property CalendarTextHourFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextHourFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextHourFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property CalendarTextDayFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextDayFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextDayFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt, style=Bold")>  _
        Public Property CalendarTextWeekFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextWeekFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextWeekFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt, style=Bold")>  _
        Public Property CalendarTextMonthFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextMonthFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextMonthFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property CalendarTextQuarterFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextQuarterFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextQuarterFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt, style=Bold")>  _
        Public Property CalendarTextYearFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CalendarTextYearFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CalendarTextYearFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkBlue")>  _
        Public Property CalendarTextSecondFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextSecondFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextSecondFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property CalendarTextMinuteFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextMinuteFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextMinuteFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkBlue")>  _
        Public Property CalendarTextHourFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextHourFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextHourFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property CalendarTextDayFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextDayFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextDayFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CalendarTextWeekFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextWeekFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextWeekFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property CalendarTextMonthFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextMonthFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextMonthFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brown")>  _
        Public Property CalendarTextQuarterFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextQuarterFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextQuarterFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Crimson")>  _
        Public Property CalendarTextYearFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarTextYearFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarTextYearFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintCalendarLocationTop() As Boolean
            Get
                Return CType(Me("PrintCalendarLocationTop"),Boolean)
            End Get
            Set
                Me("PrintCalendarLocationTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintCalendarLocationBottom() As Boolean
            Get
                Return CType(Me("PrintCalendarLocationBottom"),Boolean)
            End Get
            Set
                Me("PrintCalendarLocationBottom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintCalendarLocationRows() As Boolean
            Get
                Return CType(Me("PrintCalendarLocationRows"),Boolean)
            End Get
            Set
                Me("PrintCalendarLocationRows") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LinkLineChamferEnable() As Boolean
            Get
                Return CType(Me("LinkLineChamferEnable"),Boolean)
            End Get
            Set
                Me("LinkLineChamferEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.06")>  _
        Public Property LinkLineArrowSize() As Single
            Get
                Return CType(Me("LinkLineArrowSize"),Single)
            End Get
            Set
                Me("LinkLineArrowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property LinkLineChamferSize() As Single
            Get
                Return CType(Me("LinkLineChamferSize"),Single)
            End Get
            Set
                Me("LinkLineChamferSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(".05")>  _
        Public Property LinkLineHandleSize() As String
            Get
                Return CType(Me("LinkLineHandleSize"),String)
            End Get
            Set
                Me("LinkLineHandleSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ColorChartLinkLine() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartLinkLine"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartLinkLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Purple")>  _
        Public Property ColorChartLinkSelected() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartLinkSelected"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartLinkSelected") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DalreliaProjectAutosaveOverwriteHourly() As Boolean
            Get
                Return CType(Me("DalreliaProjectAutosaveOverwriteHourly"),Boolean)
            End Get
            Set
                Me("DalreliaProjectAutosaveOverwriteHourly") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DalreliaProjectAutosaveOverriteDaily() As Boolean
            Get
                Return CType(Me("DalreliaProjectAutosaveOverriteDaily"),Boolean)
            End Get
            Set
                Me("DalreliaProjectAutosaveOverriteDaily") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartHighlightTasksWithSelectedBand() As Boolean
            Get
                Return CType(Me("ChartHighlightTasksWithSelectedBand"),Boolean)
            End Get
            Set
                Me("ChartHighlightTasksWithSelectedBand") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia DataBase (*.cdb)|*.cdb|All Files (*.*)|*.*")>  _
        Public Property DalreliaDataBaseFileFilters() As String
            Get
                Return CType(Me("DalreliaDataBaseFileFilters"),String)
            End Get
            Set
                Me("DalreliaDataBaseFileFilters") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.03")>  _
        Public Property CalendarYearTextYOffset() As Single
            Get
                Return CType(Me("CalendarYearTextYOffset"),Single)
            End Get
            Set
                Me("CalendarYearTextYOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CalendarQuarterTextYOffset() As Single
            Get
                Return CType(Me("CalendarQuarterTextYOffset"),Single)
            End Get
            Set
                Me("CalendarQuarterTextYOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.03")>  _
        Public Property CalendarMonthTextYOffset() As Single
            Get
                Return CType(Me("CalendarMonthTextYOffset"),Single)
            End Get
            Set
                Me("CalendarMonthTextYOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.04")>  _
        Public Property CalendarWeekTextYOffset() As Single
            Get
                Return CType(Me("CalendarWeekTextYOffset"),Single)
            End Get
            Set
                Me("CalendarWeekTextYOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.03")>  _
        Public Property CalendarDayTextYOffset() As Single
            Get
                Return CType(Me("CalendarDayTextYOffset"),Single)
            End Get
            Set
                Me("CalendarDayTextYOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreliaUserName() As String
            Get
                Return CType(Me("DalreliaUserName"),String)
            End Get
            Set
                Me("DalreliaUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DalreliaUserNameRememberMe() As Boolean
            Get
                Return CType(Me("DalreliaUserNameRememberMe"),Boolean)
            End Get
            Set
                Me("DalreliaUserNameRememberMe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DalreliaProjectRestrictEditing() As Boolean
            Get
                Return CType(Me("DalreliaProjectRestrictEditing"),Boolean)
            End Get
            Set
                Me("DalreliaProjectRestrictEditing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DalreliaProjectRequireCheckoutCheckin() As Boolean
            Get
                Return CType(Me("DalreliaProjectRequireCheckoutCheckin"),Boolean)
            End Get
            Set
                Me("DalreliaProjectRequireCheckoutCheckin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisplayUsersAuthorized() As Boolean
            Get
                Return CType(Me("DisplayUsersAuthorized"),Boolean)
            End Get
            Set
                Me("DisplayUsersAuthorized") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia Toolbar Files (*.inf)|*.inf|All Files (*.*)|*.*")>  _
        Public Property DalreliaToolbarFileFilters() As String
            Get
                Return CType(Me("DalreliaToolbarFileFilters"),String)
            End Get
            Set
                Me("DalreliaToolbarFileFilters") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("inf")>  _
        Public Property DalreliaToolbarFileDefaultFileExtension() As String
            Get
                Return CType(Me("DalreliaToolbarFileDefaultFileExtension"),String)
            End Get
            Set
                Me("DalreliaToolbarFileDefaultFileExtension") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ToolbarSettings.inf")>  _
        Public Property DalreliaToolbarFileName() As String
            Get
                Return CType(Me("DalreliaToolbarFileName"),String)
            End Get
            Set
                Me("DalreliaToolbarFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayBandNames() As Boolean
            Get
                Return CType(Me("DisplayBandNames"),Boolean)
            End Get
            Set
                Me("DisplayBandNames") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisplayBandNumbers() As Boolean
            Get
                Return CType(Me("DisplayBandNumbers"),Boolean)
            End Get
            Set
                Me("DisplayBandNumbers") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public ReadOnly Property DalreliaMaximumInstances() As Integer
            Get
                Return CType(Me("DalreliaMaximumInstances"),Integer)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DalreliaTasksDateMinGap() As Integer
            Get
                Return CType(Me("DalreliaTasksDateMinGap"),Integer)
            End Get
            Set
                Me("DalreliaTasksDateMinGap") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DalreliaTasksNameResetToTaskLength() As Boolean
            Get
                Return CType(Me("DalreliaTasksNameResetToTaskLength"),Boolean)
            End Get
            Set
                Me("DalreliaTasksNameResetToTaskLength") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ImageDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("ImageDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("ImageDefaultDisplayBorderLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property ImageDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("ImageDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("ImageDefaultBorderLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ImageDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ImageDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ImageDefaultBorderColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property ImageDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("ImageDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("ImageDefaultBorderWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt, style=Bold")>  _
        Public Property ImageDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ImageDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ImageDefaultHiddenFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property ImageDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ImageDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ImageDefaultHiddenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("StretchImage")>  _
        Public Property ImageDefaultSizeMode() As Global.System.Windows.Forms.PictureBoxSizeMode
            Get
                Return CType(Me("ImageDefaultSizeMode"),Global.System.Windows.Forms.PictureBoxSizeMode)
            End Get
            Set
                Me("ImageDefaultSizeMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25, 25")>  _
        Public Property ImageDefaultSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("ImageDefaultSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("ImageDefaultSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartTaskNoWorkTransparency() As Integer
            Get
                Return CType(Me("ColorChartTaskNoWorkTransparency"),Integer)
            End Get
            Set
                Me("ColorChartTaskNoWorkTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartTaskConstrainedTransparency() As Integer
            Get
                Return CType(Me("ColorChartTaskConstrainedTransparency"),Integer)
            End Get
            Set
                Me("ColorChartTaskConstrainedTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowTaskHiddenWorkDays() As Boolean
            Get
                Return CType(Me("ChartShowTaskHiddenWorkDays"),Boolean)
            End Get
            Set
                Me("ChartShowTaskHiddenWorkDays") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisplayTotalFloat() As Boolean
            Get
                Return CType(Me("DisplayTotalFloat"),Boolean)
            End Get
            Set
                Me("DisplayTotalFloat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DisplayTaskNumberFormat() As Integer
            Get
                Return CType(Me("DisplayTaskNumberFormat"),Integer)
            End Get
            Set
                Me("DisplayTaskNumberFormat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")>  _
        Public Property CalendarFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CalendarFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CalendarFillColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CalendarFillTransparency() As Integer
            Get
                Return CType(Me("CalendarFillTransparency"),Integer)
            End Get
            Set
                Me("CalendarFillTransparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6ActivitiesLastXmlFileName() As String
            Get
                Return CType(Me("P6ActivitiesLastXmlFileName"),String)
            End Get
            Set
                Me("P6ActivitiesLastXmlFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P6ActivitiesLastXMLFileLocation() As String
            Get
                Return CType(Me("P6ActivitiesLastXMLFileLocation"),String)
            End Get
            Set
                Me("P6ActivitiesLastXMLFileLocation") = value
            End Set
        End Property

        ''' <summary>
        ''' The designer text of the map forms is "ID", but the activity ID element of a P6 XML file is
        ''' "Id" (element names are case sensitive; the WBS and project readers already use "Id"). With
        ''' "ID" no activity would get its ID, so the default is "Id".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Id")>  _
        Public Property P6ActivityIDName() As String
            Get
                Return CType(Me("P6ActivityIDName"),String)
            End Get
            Set
                Me("P6ActivityIDName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name")>  _
        Public Property P6ActivityDescriptionName() As String
            Get
                Return CType(Me("P6ActivityDescriptionName"),String)
            End Get
            Set
                Me("P6ActivityDescriptionName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P6ActivityIDFromField() As Integer
            Get
                Return CType(Me("P6ActivityIDFromField"),Integer)
            End Get
            Set
                Me("P6ActivityIDFromField") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P6ActivityIDSubField1EndPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField1EndPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField1EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P6ActivityIDSubField1GroupLevel() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField1GroupLevel"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField1GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property P6ActivityIDSubField1StartPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField1StartPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField1StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P6ActivityIDSubField2EndPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField2EndPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField2EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P6ActivityIDSubField2GroupLevel() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField2GroupLevel"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField2GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property P6ActivityIDSubField2StartPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField2StartPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField2StartPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P6ActivityIDSubField3EndPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField3EndPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField3EndPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P6ActivityIDSubField3GroupLevel() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField3GroupLevel"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField3GroupLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property P6ActivityIDSubField3StartPos() As Integer
            Get
                Return CType(Me("P6ActivityIDSubField3StartPos"),Integer)
            End Get
            Set
                Me("P6ActivityIDSubField3StartPos") = value
            End Set
        End Property
    End Class
End Namespace
