Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Under Mono the settings provider writes every loaded value of the class, and a value
        ''' still at its default goes out as an empty string. Read back in the next run, such a
        ''' string setting is "" and a colour is Color.Empty instead of its default. Each loaded
        ''' value is therefore handed back to itself before the save, so that the value in use is
        ''' what is written.
        ''' </summary>
        Public Overrides Sub Save()
            For Each lValue As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                lValue.PropertyValue = lValue.PropertyValue
            Next
            MyBase.Save()
        End Sub
        
        ''' <summary>
        ''' Every property in this class is user scoped. Its value is kept per Windows user, can be
        ''' read and written at run time, and is written to that user's configuration file when the
        ''' settings object is saved. The DefaultSettingValue string is used only while the user has
        ''' no stored value. Editing a default therefore changes nothing for a user who has already
        ''' saved one. This property stores whatever Integer it is given, with no range check. Its
        ''' default of 255 matches the band name default and differs from the 0 used by milestone
        ''' names and all note kinds.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255")>  _
        Public Property TaskNameDefaultBackColorTransparency() As Integer
            Get
                ' The key string must equal the property name exactly. The base class registers
                ' each setting under the name of the property that carries the settings attribute,
                ' and an index key that matches no registered setting throws
                ' SettingsPropertyNotFoundException. Renaming the property also renames the entry
                ' in the user's file, so a value saved under the old name is no longer read and
                ' the default comes back.
                Return CType(Me("TaskNameDefaultBackColorTransparency"),Integer)
            End Get
            Set
                ' Assigning through the indexer raises SettingChanging first. A handler that sets
                ' Cancel leaves the old value in place. Otherwise the value changes in memory and
                ' PropertyChanged is raised. Nothing reaches disk until the settings object is
                ' saved.
                Me("TaskNameDefaultBackColorTransparency") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Font defaults are text parsed by the Font type converter as family, size with unit, then
        ''' optional style. "Arial, 12pt" gives Arial at 12 in GraphicsUnit.Point. If Arial is not
        ''' installed, the Font constructor substitutes a default family and does not fail.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")>  _
        Public Property TaskNameDefaultTextFont() As Global.System.Drawing.Font
            Get
                ' The indexer returns Object, so Option Strict requires this explicit CType. A
                ' stored value that cannot be converted to Font throws InvalidCastException here
                ' instead of falling back to the default.
                Return CType(Me("TaskNameDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TaskNameDefaultTextFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Color converter turns "Black" into the named colour Color.Black. Color equality
        ''' compares the named state as well as ARGB, so Color.Black is not equal to
        ''' Color.FromArgb(255, 0, 0, 0). Comparisons against this value should use ToArgb.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TaskNameDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNameDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNameDefaultForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TaskNameDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNameDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNameDefaultBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Task names default to AutoSize False and AutoScale True. Band names reverse both flags,
        ''' so the two groups must not be assumed to share defaults.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNameDefaultAutoSize() As Boolean
            Get
                ' CType from Object unboxes the stored Boolean. The default strings "True" and
                ' "False" are parsed by the Boolean converter, which ignores letter case.
                Return CType(Me("TaskNameDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("TaskNameDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TaskNameDefaultAutoScale() As Boolean
            Get
                Return CType(Me("TaskNameDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("TaskNameDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNameDefaultAllCaps() As Boolean
            Get
                Return CType(Me("TaskNameDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("TaskNameDefaultAllCaps") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Offsets are stored in inches as Single, and the default string is parsed with invariant
        ''' culture. "0.01" therefore reads the same under any regional decimal separator. At 72
        ''' points per inch, 0.01 is 0.72 pt.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property TaskNameDefaultOffsetXInches() As Single
            Get
                ' The stored value is returned as a Single. Callers working in Double get a
                ' widened value whose digits differ slightly beyond the Single's precision, so
                ' 0.01 does not come back as exactly 0.01.
                Return CType(Me("TaskNameDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("TaskNameDefaultOffsetXInches") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A default of "0" leaves no vertical shift. Only the horizontal offset starts non-zero.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TaskNameDefaultOffsetYInches() As Single
            Get
                Return CType(Me("TaskNameDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("TaskNameDefaultOffsetYInches") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "style=Bold, Italic" combines two flags. It parses to FontStyle.Bold Or
        ''' FontStyle.Italic, which is 1 + 2 = 3. The hidden fonts for task, band and milestone
        ''' names all default to this same combined style, while the task text font has no style.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold, Italic")>  _
        Public Property TaskNameDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("TaskNameDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TaskNameDefaultHiddenFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property TaskNameDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNameDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNameDefaultHiddenColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' At 72 points per inch, the default minimum width of 0.5 is 36 pt. The band name minimum
        ''' width uses the same default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property TaskNameDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("TaskNameDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("TaskNameDefaultTextMinWidthInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNameDefaultAllCaps() As Boolean
            Get
                Return CType(Me("BandNameDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("BandNameDefaultAllCaps") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Band names are the only group whose AutoScale defaults to False. Task names, milestone
        ''' names and every note kind default it to True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNameDefaultAutoScale() As Boolean
            Get
                Return CType(Me("BandNameDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("BandNameDefaultAutoScale") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Band names are the only group whose AutoSize defaults to True. Every other group here
        ''' defaults it to False.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BandNameDefaultAutoSize() As Boolean
            Get
                Return CType(Me("BandNameDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("BandNameDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property BandNameDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNameDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNameDefaultBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The band name default of 255 matches the task name default. The milestone and note
        ''' defaults are 0.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255")>  _
        Public Property BandNameDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("BandNameDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("BandNameDefaultBackColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property BandNameDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNameDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNameDefaultBorderColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' DashStyle is stored and read back by member name, and "Solid" is DashStyle.Solid, value
        ''' 0. Renaming or removing an enum member breaks conversion of any saved value that uses
        ''' the old name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property BandNameDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                ' Casting Object to the enum needs the stored value to already be a DashStyle. A
                ' stored name that no longer converts fails when the setting is loaded.
                Return CType(Me("BandNameDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("BandNameDefaultBorderLineStyle") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A width of 0.01 inch is 0.72 pt. This default takes effect only when the border is
        ''' shown, and BandNameDefaultDisplayBorderLine defaults to False.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property BandNameDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("BandNameDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("BandNameDefaultBorderWidthInches") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Band names start with no border line, while milestone names start with one. The band
        ''' border colour, style and width still keep their own defaults.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNameDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("BandNameDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("BandNameDefaultDisplayBorderLine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property BandNameDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNameDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNameDefaultForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property BandNameDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNameDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNameDefaultHiddenColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold, Italic")>  _
        Public Property BandNameDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("BandNameDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("BandNameDefaultHiddenFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The band name text font defaults to Bold only, while the task name text font has no
        ''' style. Both use Arial at 12 pt.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold")>  _
        Public Property BandNameDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("BandNameDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("BandNameDefaultTextFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property BandNameDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("BandNameDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("BandNameDefaultTextMinWidthInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MileStoneNameDefaultAllCaps() As Boolean
            Get
                Return CType(Me("MileStoneNameDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("MileStoneNameDefaultAllCaps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MileStoneNameDefaultAutoScale() As Boolean
            Get
                Return CType(Me("MileStoneNameDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("MileStoneNameDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MileStoneNameDefaultAutoSize() As Boolean
            Get
                Return CType(Me("MileStoneNameDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("MileStoneNameDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property MileStoneNameDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneNameDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneNameDefaultBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The milestone default here is 0, unlike the 255 used for task and band names. Any
        ''' Integer is stored and returned unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MileStoneNameDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("MileStoneNameDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("MileStoneNameDefaultBackColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MileStoneNameDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneNameDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneNameDefaultBorderColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property MileStoneNameDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("MileStoneNameDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("MileStoneNameDefaultBorderLineStyle") = value
            End Set
        End Property
        
        ''' <summary>
        ''' 0.02 inch is 1.44 pt, twice the band border default. It pairs with
        ''' MileStoneNameDefaultDisplayBorderLine, which defaults to True, so milestone labels start
        ''' with a visible border.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.02")>  _
        Public Property MileStoneNameDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("MileStoneNameDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("MileStoneNameDefaultBorderWidthInches") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because this flag defaults to True, the milestone border colour, style and width
        ''' defaults are visible from the first use.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MileStoneNameDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("MileStoneNameDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("MileStoneNameDefaultDisplayBorderLine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MileStoneNameDefaultForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneNameDefaultForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneNameDefaultForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property MileStoneNameDefaultHiddenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneNameDefaultHiddenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneNameDefaultHiddenColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold, Italic")>  _
        Public Property MileStoneNameDefaultHiddenFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("MileStoneNameDefaultHiddenFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("MileStoneNameDefaultHiddenFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The milestone name text font shares the band name default of Arial 12 pt Bold. Its
        ''' hidden font adds Italic to that style.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold")>  _
        Public Property MileStoneNameDefaultTextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("MileStoneNameDefaultTextFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("MileStoneNameDefaultTextFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "1" parses to the Single 1.0, which is 72 pt at 72 points per inch. This is twice the
        ''' 0.5 default used for task and band names.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MileStoneNameDefaultTextMinWidthInches() As Single
            Get
                Return CType(Me("MileStoneNameDefaultTextMinWidthInches"),Single)
            End Get
            Set
                Me("MileStoneNameDefaultTextMinWidthInches") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Chart, band, task, marker line and chart RTF notes each have separate entries for
        ''' AllCaps, AutoScale, AutoSize, back colour and transparency. Only the chart note also has
        ''' a border colour entry.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartNoteDefaultAllCaps() As Boolean
            Get
                Return CType(Me("ChartNoteDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("ChartNoteDefaultAllCaps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNoteDefaultAllCaps() As Boolean
            Get
                Return CType(Me("BandNoteDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("BandNoteDefaultAllCaps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNoteDefaultAllCaps() As Boolean
            Get
                Return CType(Me("TaskNoteDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("TaskNoteDefaultAllCaps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MarkerLineNoteDefaultAllCaps() As Boolean
            Get
                Return CType(Me("MarkerLineNoteDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("MarkerLineNoteDefaultAllCaps") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Chart RTF notes have their own entries, separate from the chart note entries above. A
        ''' change to one of these kinds leaves the other unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartRTFNoteDefaultAllCaps() As Boolean
            Get
                Return CType(Me("ChartRTFNoteDefaultAllCaps"),Boolean)
            End Get
            Set
                Me("ChartRTFNoteDefaultAllCaps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartNoteDefaultAutoScale() As Boolean
            Get
                Return CType(Me("ChartNoteDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("ChartNoteDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BandNoteDefaultAutoScale() As Boolean
            Get
                Return CType(Me("BandNoteDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("BandNoteDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TaskNoteDefaultAutoScale() As Boolean
            Get
                Return CType(Me("TaskNoteDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("TaskNoteDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MarkerLineNoteDefaultAutoScale() As Boolean
            Get
                Return CType(Me("MarkerLineNoteDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("MarkerLineNoteDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartRTFNoteDefaultAutoScale() As Boolean
            Get
                Return CType(Me("ChartRTFNoteDefaultAutoScale"),Boolean)
            End Get
            Set
                Me("ChartRTFNoteDefaultAutoScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartNoteDefaultAutoSize() As Boolean
            Get
                Return CType(Me("ChartNoteDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("ChartNoteDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BandNoteDefaultAutoSize() As Boolean
            Get
                Return CType(Me("BandNoteDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("BandNoteDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNoteDefaultAutoSize() As Boolean
            Get
                Return CType(Me("TaskNoteDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("TaskNoteDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MarkerLineNoteDefaultAutoSize() As Boolean
            Get
                Return CType(Me("MarkerLineNoteDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("MarkerLineNoteDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartRTFNoteDefaultAutoSize() As Boolean
            Get
                Return CType(Me("ChartRTFNoteDefaultAutoSize"),Boolean)
            End Get
            Set
                Me("ChartRTFNoteDefaultAutoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ChartNoteDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartNoteDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartNoteDefaultBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property BandNoteDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("BandNoteDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BandNoteDefaultBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TaskNoteDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNoteDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNoteDefaultBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property MarkerLineNoteDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MarkerLineNoteDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MarkerLineNoteDefaultBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ChartRTFNoteDefaultBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartRTFNoteDefaultBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartRTFNoteDefaultBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' All five note kinds default this value to 0. Each kind keeps its own key, so changing
        ''' one kind never affects another.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartNoteDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("ChartNoteDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("ChartNoteDefaultBackColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property BandNoteDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("BandNoteDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("BandNoteDefaultBackColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TaskNoteDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("TaskNoteDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("TaskNoteDefaultBackColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MarkerLineNoteDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("MarkerLineNoteDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("MarkerLineNoteDefaultBackColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartRTFNoteDefaultBackColorTransparency() As Integer
            Get
                Return CType(Me("ChartRTFNoteDefaultBackColorTransparency"),Integer)
            End Get
            Set
                Me("ChartRTFNoteDefaultBackColorTransparency") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The chart note border colour defaults to Black like the band and milestone border
        ''' colours. The same named-colour equality rule applies when comparing it.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ChartNoteDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ChartNoteDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ChartNoteDefaultBorderColor") = value
            End Set
        End Property
        
    End Class
    
End Namespace
