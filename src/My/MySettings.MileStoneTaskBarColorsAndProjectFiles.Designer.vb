Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property MileStoneDefaultHeightInches() As Single
            Get
                Return CType(Me("MileStoneDefaultHeightInches"),Single)
            End Get
            Set
                Me("MileStoneDefaultHeightInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.04")>  _
        Public Property MileStoneDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("MileStoneDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("MileStoneDefaultBorderWidthInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MileStoneDefaultBorderLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneDefaultBorderLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneDefaultBorderLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property MileStoneDefaultBorderLineDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("MileStoneDefaultBorderLineDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("MileStoneDefaultBorderLineDashStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OrangeRed")>  _
        Public Property MileStoneDefaultFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneDefaultFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneDefaultFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MileStoneDefaultFillColorTransparency() As Integer
            Get
                Return CType(Me("MileStoneDefaultFillColorTransparency"),Integer)
            End Get
            Set
                Me("MileStoneDefaultFillColorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property MileStoneDefaultCompleteColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MileStoneDefaultCompleteColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MileStoneDefaultCompleteColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MileStoneDefaultDayLocation() As Integer
            Get
                Return CType(Me("MileStoneDefaultDayLocation"),Integer)
            End Get
            Set
                Me("MileStoneDefaultDayLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property MileStoneDefaultSymbolType() As Integer
            Get
                Return CType(Me("MileStoneDefaultSymbolType"),Integer)
            End Get
            Set
                Me("MileStoneDefaultSymbolType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TaskDefaultTaskBarColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskDefaultTaskBarColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskDefaultTaskBarColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property TaskDefaultTaskBarDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("TaskDefaultTaskBarDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("TaskDefaultTaskBarDashStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property TaskDefaultTaskBarWidthInches() As Single
            Get
                Return CType(Me("TaskDefaultTaskBarWidthInches"),Single)
            End Get
            Set
                Me("TaskDefaultTaskBarWidthInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property TaskDefaultProgressColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskDefaultProgressColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskDefaultProgressColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property TaskDefaultProgressDashStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("TaskDefaultProgressDashStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("TaskDefaultProgressDashStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.12")>  _
        Public Property TaskDefaultProgressWidthInches() As Single
            Get
                Return CType(Me("TaskDefaultProgressWidthInches"),Single)
            End Get
            Set
                Me("TaskDefaultProgressWidthInches") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ForwardDiagonal")>  _
        Public Property TaskDefaultProgressHatchStyle() As Global.System.Drawing.Drawing2D.HatchStyle
            Get
                Return CType(Me("TaskDefaultProgressHatchStyle"),Global.System.Drawing.Drawing2D.HatchStyle)
            End Get
            Set
                Me("TaskDefaultProgressHatchStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property TaskDefaultProgressHatchForegroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskDefaultProgressHatchForegroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskDefaultProgressHatchForegroundColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TaskDefaultProgressHatchBackgroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskDefaultProgressHatchBackgroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskDefaultProgressHatchBackgroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TaskDefaultTaskFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskDefaultTaskFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskDefaultTaskFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property TaskDefaultTaskCompleteColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskDefaultTaskCompleteColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskDefaultTaskCompleteColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ColorChartTaskFill() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskFill"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskFill") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ColorChartTaskLine() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskLine"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskLine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Orange")>  _
        Public Property ColorChartTaskConstrained() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskConstrained"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskConstrained") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightPink")>  _
        Public Property ColorChartTaskNoWork() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskNoWork"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskNoWork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("GreenYellow")>  _
        Public Property ColorChartCriticalTask() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartCriticalTask"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartCriticalTask") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSlateGray")>  _
        Public Property ColorChartImpactedTaskColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartImpactedTaskColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartImpactedTaskColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BlueViolet")>  _
        Public Property ColorChartNoPredecessors() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartNoPredecessors"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartNoPredecessors") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CornflowerBlue")>  _
        Public Property ColorChartFrozen() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartFrozen"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartFrozen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSkyBlue")>  _
        Public Property ColorChartSuccessor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartSuccessor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartSuccessor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightCoral")>  _
        Public Property ColorChartPredecessor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartPredecessor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartPredecessor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property ColorChartTaskComplete() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskComplete"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskComplete") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property ColorChartImpactedTaskTransparency() As Integer
            Get
                Return CType(Me("ColorChartImpactedTaskTransparency"),Integer)
            End Get
            Set
                Me("ColorChartImpactedTaskTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property ColorChartCriticalTaskTransparency() As Integer
            Get
                Return CType(Me("ColorChartCriticalTaskTransparency"),Integer)
            End Get
            Set
                Me("ColorChartCriticalTaskTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Yellow")>  _
        Public Property ColorChartTaskSelected() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskSelected"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskSelected") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property ColorChartBandLine() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartBandLine"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartBandLine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Violet")>  _
        Public Property ColorChartBandLineBackground() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartBandLineBackground"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartBandLineBackground") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property ColorChartTaskProgress() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartTaskProgress"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartTaskProgress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChartStartDay() As Date
            Get
                Return CType(Me("ChartStartDay"),Date)
            End Get
            Set
                Me("ChartStartDay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ChartStartRow() As Integer
            Get
                Return CType(Me("ChartStartRow"),Integer)
            End Get
            Set
                Me("ChartStartRow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DalreLiaSiteNumber() As Integer
            Get
                Return CType(Me("DalreLiaSiteNumber"),Integer)
            End Get
            Set
                Me("DalreLiaSiteNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DalreLiaRegistrationNumber() As Integer
            Get
                Return CType(Me("DalreLiaRegistrationNumber"),Integer)
            End Get
            Set
                Me("DalreLiaRegistrationNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TaskDefaultTaskBarType() As Integer
            Get
                Return CType(Me("TaskDefaultTaskBarType"),Integer)
            End Get
            Set
                Me("TaskDefaultTaskBarType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.27")>  _
        Public Property MileStoneNameDefaultOffsetXInches() As Single
            Get
                Return CType(Me("MileStoneNameDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("MileStoneNameDefaultOffsetXInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.18")>  _
        Public Property MileStoneNameDefaultOffsetYInches() As Single
            Get
                Return CType(Me("MileStoneNameDefaultOffsetYInches"),Single)
            End Get
            Set
                Me("MileStoneNameDefaultOffsetYInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.02")>  _
        Public Property BandNameDefaultOffsetXInches() As Single
            Get
                Return CType(Me("BandNameDefaultOffsetXInches"),Single)
            End Get
            Set
                Me("BandNameDefaultOffsetXInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.02")>  _
        Public Property BandNameDefaultOffsetyInches() As Single
            Get
                Return CType(Me("BandNameDefaultOffsetyInches"),Single)
            End Get
            Set
                Me("BandNameDefaultOffsetyInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DalreliaProjectFirstRun() As Boolean
            Get
                Return CType(Me("DalreliaProjectFirstRun"),Boolean)
            End Get
            Set
                Me("DalreliaProjectFirstRun") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DalreliaProjectUpgradeSettings() As Boolean
            Get
                Return CType(Me("DalreliaProjectUpgradeSettings"),Boolean)
            End Get
            Set
                Me("DalreliaProjectUpgradeSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaProjectLastFileName() As String
            Get
                Return CType(Me("DalreLiaProjectLastFileName"),String)
            End Get
            Set
                Me("DalreLiaProjectLastFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaProjectLastFilePath() As String
            Get
                Return CType(Me("DalreLiaProjectLastFilePath"),String)
            End Get
            Set
                Me("DalreLiaProjectLastFilePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaProjectLastFileNameFullPath() As String
            Get
                Return CType(Me("DalreLiaProjectLastFileNameFullPath"),String)
            End Get
            Set
                Me("DalreLiaProjectLastFileNameFullPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreLiaProjectDefaultFullPath() As String
            Get
                Return CType(Me("DalreLiaProjectDefaultFullPath"),String)
            End Get
            Set
                Me("DalreLiaProjectDefaultFullPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300000")>  _
        Public Property DalreLiaProjectAutoSaveInterval() As Integer
            Get
                Return CType(Me("DalreLiaProjectAutoSaveInterval"),Integer)
            End Get
            Set
                Me("DalreLiaProjectAutoSaveInterval") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1200")>  _
        Public Property DalreLiaProjectAutoSaveFlashOnInterval() As Integer
            Get
                Return CType(Me("DalreLiaProjectAutoSaveFlashOnInterval"),Integer)
            End Get
            Set
                Me("DalreLiaProjectAutoSaveFlashOnInterval") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property DalreLiaProjectAutoSaveFlashOffInterval() As Integer
            Get
                Return CType(Me("DalreLiaProjectAutoSaveFlashOffInterval"),Integer)
            End Get
            Set
                Me("DalreLiaProjectAutoSaveFlashOffInterval") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartHideEmptyRows() As Boolean
            Get
                Return CType(Me("ChartHideEmptyRows"),Boolean)
            End Get
            Set
                Me("ChartHideEmptyRows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartHideActivities() As Boolean
            Get
                Return CType(Me("ChartHideActivities"),Boolean)
            End Get
            Set
                Me("ChartHideActivities") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("125")>  _
        Public Property ColorChartTaskSelectedTransparency() As Integer
            Get
                Return CType(Me("ColorChartTaskSelectedTransparency"),Integer)
            End Get
            Set
                Me("ColorChartTaskSelectedTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartTaskProgressTransparency() As Integer
            Get
                Return CType(Me("ColorChartTaskProgressTransparency"),Integer)
            End Get
            Set
                Me("ColorChartTaskProgressTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartPredecessorTransparency() As Integer
            Get
                Return CType(Me("ColorChartPredecessorTransparency"),Integer)
            End Get
            Set
                Me("ColorChartPredecessorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartSuccessorTransparency() As Integer
            Get
                Return CType(Me("ColorChartSuccessorTransparency"),Integer)
            End Get
            Set
                Me("ColorChartSuccessorTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("180")>  _
        Public Property ColorChartNoPredecessorsTransparency() As Integer
            Get
                Return CType(Me("ColorChartNoPredecessorsTransparency"),Integer)
            End Get
            Set
                Me("ColorChartNoPredecessorsTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartFrozenTransparency() As Integer
            Get
                Return CType(Me("ColorChartFrozenTransparency"),Integer)
            End Get
            Set
                Me("ColorChartFrozenTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("205")>  _
        Public Property ColorChartBandLineBackgroundTransparency() As Integer
            Get
                Return CType(Me("ColorChartBandLineBackgroundTransparency"),Integer)
            End Get
            Set
                Me("ColorChartBandLineBackgroundTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DalreliaLastVersionRun() As Global.System.Version
            Get
                Return CType(Me("DalreliaLastVersionRun"),Global.System.Version)
            End Get
            Set
                Me("DalreliaLastVersionRun") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ColorChartMileStoneFillTransparency() As Integer
            Get
                Return CType(Me("ColorChartMileStoneFillTransparency"),Integer)
            End Get
            Set
                Me("ColorChartMileStoneFillTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ColorChartMileStoneFill() As Global.System.Drawing.Color
            Get
                Return CType(Me("ColorChartMileStoneFill"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ColorChartMileStoneFill") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("190")>  _
        Public Property ColorChartBandLineTransparency() As Integer
            Get
                Return CType(Me("ColorChartBandLineTransparency"),Integer)
            End Get
            Set
                Me("ColorChartBandLineTransparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("640, 480")>  _
        Public Property DalreLiaProjectMainFormSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("DalreLiaProjectMainFormSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("DalreLiaProjectMainFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property DalreLiaProjectMainFromLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("DalreLiaProjectMainFromLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("DalreLiaProjectMainFromLocation") = value
            End Set
        End Property
    End Class
End Namespace
