Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property BandNoteDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNoteDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNoteDefaultBorderColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TaskNoteDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNoteDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNoteDefaultBorderColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MarkerLineNoteDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MarkerLineNoteDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MarkerLineNoteDefaultBorderColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ChartRTFNoteDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartRTFNoteDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartRTFNoteDefaultBorderColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property ChartNoteDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("ChartNoteDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("ChartNoteDefaultBorderLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property BandNoteDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("BandNoteDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("BandNoteDefaultBorderLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property TaskNoteDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("TaskNoteDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("TaskNoteDefaultBorderLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property MarkerLineNoteDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("MarkerLineNoteDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("MarkerLineNoteDefaultBorderLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property ChartRTFNoteDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("ChartRTFNoteDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("ChartRTFNoteDefaultBorderLineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property ChartNoteDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("ChartNoteDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("ChartNoteDefaultBorderWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property BandNoteDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("BandNoteDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("BandNoteDefaultBorderWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property TaskNoteDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("TaskNoteDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("TaskNoteDefaultBorderWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property MarkerLineNoteDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("MarkerLineNoteDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("MarkerLineNoteDefaultBorderWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property ChartRTFNoteDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("ChartRTFNoteDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("ChartRTFNoteDefaultBorderWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartNoteDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("ChartNoteDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("ChartNoteDefaultDisplayBorderLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BandNoteDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("BandNoteDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("BandNoteDefaultDisplayBorderLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TaskNoteDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("TaskNoteDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("TaskNoteDefaultDisplayBorderLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MarkerLineNoteDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("MarkerLineNoteDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("MarkerLineNoteDefaultDisplayBorderLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartRTFNoteDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("ChartRTFNoteDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("ChartRTFNoteDefaultDisplayBorderLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ChartNoteDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartNoteDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartNoteDefaultForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property BandNoteDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNoteDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNoteDefaultForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TaskNoteDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNoteDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNoteDefaultForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MarkerLineNoteDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MarkerLineNoteDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MarkerLineNoteDefaultForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ChartRTFNoteDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartRTFNoteDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartRTFNoteDefaultForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property ChartNoteDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartNoteDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartNoteDefaultHiddenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property BandNoteDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNoteDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNoteDefaultHiddenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property TaskNoteDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNoteDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNoteDefaultHiddenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property MarkerLineNoteDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MarkerLineNoteDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MarkerLineNoteDefaultHiddenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property ChartRTFNoteDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartRTFNoteDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartRTFNoteDefaultHiddenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt, style=Bold, Italic")>  _
        Public Property ChartNoteDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ChartNoteDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ChartNoteDefaultHiddenFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt, style=Bold, Italic")>  _
        Public Property BandNoteDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("BandNoteDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("BandNoteDefaultHiddenFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt, style=Bold, Italic")>  _
        Public Property TaskNoteDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("TaskNoteDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TaskNoteDefaultHiddenFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt, style=Bold, Italic")>  _
        Public Property MarkerLineNoteDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("MarkerLineNoteDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("MarkerLineNoteDefaultHiddenFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 12pt, style=Bold, Italic")>  _
        Public Property ChartRTFNoteDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ChartRTFNoteDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ChartRTFNoteDefaultHiddenFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TaskNoteDefaultLockPrintToDisplay() As Boolean
            Get
                Return CType(Me("TaskNoteDefaultLockPrintToDisplay"),Boolean)
            End Get
            Set
                Me("TaskNoteDefaultLockPrintToDisplay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartNoteDefaultOffsetXInches() As Single
            Get
                Return CType(Me("ChartNoteDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("ChartNoteDefaultOffsetXInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property BandNoteDefaultOffsetXInches() As Single
            Get
                Return CType(Me("BandNoteDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("BandNoteDefaultOffsetXInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property TaskNoteDefaultOffsetXInches() As Single
            Get
                Return CType(Me("TaskNoteDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("TaskNoteDefaultOffsetXInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property MarkerLineNoteDefaultOffsetXInches() As Single
            Get
                Return CType(Me("MarkerLineNoteDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("MarkerLineNoteDefaultOffsetXInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartRTFNoteDefaultOffsetXInches() As Single
            Get
                Return CType(Me("ChartRTFNoteDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("ChartRTFNoteDefaultOffsetXInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartNoteDefaultOffsetYInches() As Single
            Get
                Return CType(Me("ChartNoteDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("ChartNoteDefaultOffsetYInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property BandNoteDefaultOffsetYInches() As Single
            Get
                Return CType(Me("BandNoteDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("BandNoteDefaultOffsetYInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property TaskNoteDefaultOffsetYInches() As Single
            Get
                Return CType(Me("TaskNoteDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("TaskNoteDefaultOffsetYInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MarkerLineNoteDefaultOffsetYInches() As Single
            Get
                Return CType(Me("MarkerLineNoteDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("MarkerLineNoteDefaultOffsetYInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartRTFNoteDefaultOffsetYInches() As Single
            Get
                Return CType(Me("ChartRTFNoteDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("ChartRTFNoteDefaultOffsetYInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")>  _
        Public Property ChartNoteDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ChartNoteDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ChartNoteDefaultTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")>  _
        Public Property BandNoteDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("BandNoteDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("BandNoteDefaultTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")>  _
        Public Property TaskNoteDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("TaskNoteDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TaskNoteDefaultTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")>  _
        Public Property MarkerLineNoteDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("MarkerLineNoteDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("MarkerLineNoteDefaultTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")>  _
        Public Property ChartRTFNoteDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ChartRTFNoteDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ChartRTFNoteDefaultTextFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property ChartNoteDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("ChartNoteDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("ChartNoteDefaultTextMinWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property BandNoteDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("BandNoteDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("BandNoteDefaultTextMinWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property TaskNoteDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("TaskNoteDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("TaskNoteDefaultTextMinWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property MarkerLineNoteDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("MarkerLineNoteDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("MarkerLineNoteDefaultTextMinWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property ChartRTFNoteDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("ChartRTFNoteDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("ChartRTFNoteDefaultTextMinWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartNoteDefaultFixed() As Boolean
            Get
                Return CType(Me("ChartNoteDefaultFixed"),Boolean)
            End Get
            Set
                Me("ChartNoteDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNoteDefaultFixed() As Boolean
            Get
                Return CType(Me("BandNoteDefaultFixed"),Boolean)
            End Get
            Set
                Me("BandNoteDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNoteDefaultFixed() As Boolean
            Get
                Return CType(Me("TaskNoteDefaultFixed"),Boolean)
            End Get
            Set
                Me("TaskNoteDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MarkerLineNoteDefaultFixed() As Boolean
            Get
                Return CType(Me("MarkerLineNoteDefaultFixed"),Boolean)
            End Get
            Set
                Me("MarkerLineNoteDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartRTFNoteDefaultFixed() As Boolean
            Get
                Return CType(Me("ChartRTFNoteDefaultFixed"),Boolean)
            End Get
            Set
                Me("ChartRTFNoteDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNameDefaultFixed() As Boolean
            Get
                Return CType(Me("BandNameDefaultFixed"),Boolean)
            End Get
            Set
                Me("BandNameDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNameDefaultFixed() As Boolean
            Get
                Return CType(Me("TaskNameDefaultFixed"),Boolean)
            End Get
            Set
                Me("TaskNameDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MileStoneNameDefaultFixed() As Boolean
            Get
                Return CType(Me("MileStoneNameDefaultFixed"),Boolean)
            End Get
            Set
                Me("MileStoneNameDefaultFixed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("90")>  _
        Public Property MileStoneDefaultDegreesRotated() As Double
            Get
                Return CType(Me("MileStoneDefaultDegreesRotated"),Double)
            End Get
            Set
                Me("MileStoneDefaultDegreesRotated") = value
            End Set
        End Property
    End Class
End Namespace
