Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia001.cdb")>  _
        Public Property DalreliaProjectDefaultFileName() As String
            Get
                Return CType(Me("DalreliaProjectDefaultFileName"),String)
            End Get
            Set
                Me("DalreliaProjectDefaultFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia")>  _
        Public Property DalreliaProjectDefaultDirectory() As String
            Get
                Return CType(Me("DalreliaProjectDefaultDirectory"),String)
            End Get
            Set
                Me("DalreliaProjectDefaultDirectory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia Data Files (*.cdb)|*.cdb|All Files (*.*)|*.*")>  _
        Public Property DalreliaProjectFileFilters() As String
            Get
                Return CType(Me("DalreliaProjectFileFilters"),String)
            End Get
            Set
                Me("DalreliaProjectFileFilters") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("cdb")>  _
        Public Property DalreliaProjectDataFileDefaultExtension() As String
            Get
                Return CType(Me("DalreliaProjectDataFileDefaultExtension"),String)
            End Get
            Set
                Me("DalreliaProjectDataFileDefaultExtension") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DalreliaProjectID() As ULong
            Get
                Return CType(Me("DalreliaProjectID"),ULong)
            End Get
            Set
                Me("DalreliaProjectID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DalreliaProjectDefaultPath() As String
            Get
                Return CType(Me("DalreliaProjectDefaultPath"),String)
            End Get
            Set
                Me("DalreliaProjectDefaultPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia XML Files (*.xml)|*.xml|All Files (*.*)|*.*")>  _
        Public Property DalreliaXMLFileFilters() As String
            Get
                Return CType(Me("DalreliaXMLFileFilters"),String)
            End Get
            Set
                Me("DalreliaXMLFileFilters") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("xml")>  _
        Public Property DalreLiaXMLFileDefaultExtension() As String
            Get
                Return CType(Me("DalreLiaXMLFileDefaultExtension"),String)
            End Get
            Set
                Me("DalreLiaXMLFileDefaultExtension") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dalrelia001.xml")>  _
        Public Property DalreliaXMLFileName() As String
            Get
                Return CType(Me("DalreliaXMLFileName"),String)
            End Get
            Set
                Me("DalreliaXMLFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartEditTaskNamesOnKeyPress() As Boolean
            Get
                Return CType(Me("ChartEditTaskNamesOnKeyPress"),Boolean)
            End Get
            Set
                Me("ChartEditTaskNamesOnKeyPress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartTaskPredIntegrityOn() As Boolean
            Get
                Return CType(Me("ChartTaskPredIntegrityOn"),Boolean)
            End Get
            Set
                Me("ChartTaskPredIntegrityOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartTaskSuccIntegrityOn() As Boolean
            Get
                Return CType(Me("ChartTaskSuccIntegrityOn"),Boolean)
            End Get
            Set
                Me("ChartTaskSuccIntegrityOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FeatureCalendarsEnableMultiple() As Boolean
            Get
                Return CType(Me("FeatureCalendarsEnableMultiple"),Boolean)
            End Get
            Set
                Me("FeatureCalendarsEnableMultiple") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DalreliaProjectAutoSaveEnabled() As Boolean
            Get
                Return CType(Me("DalreliaProjectAutoSaveEnabled"),Boolean)
            End Get
            Set
                Me("DalreliaProjectAutoSaveEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property DalreliaProjectAutoSaveIntervalMinutes() As Integer
            Get
                Return CType(Me("DalreliaProjectAutoSaveIntervalMinutes"),Integer)
            End Get
            Set
                Me("DalreliaProjectAutoSaveIntervalMinutes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CalendarHideSaturdays() As Boolean
            Get
                Return CType(Me("CalendarHideSaturdays"),Boolean)
            End Get
            Set
                Me("CalendarHideSaturdays") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CalendarHideSundays() As Boolean
            Get
                Return CType(Me("CalendarHideSundays"),Boolean)
            End Get
            Set
                Me("CalendarHideSundays") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CalendarHideHolidays() As Boolean
            Get
                Return CType(Me("CalendarHideHolidays"),Boolean)
            End Get
            Set
                Me("CalendarHideHolidays") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowDayLines() As Boolean
            Get
                Return CType(Me("ChartShowDayLines"),Boolean)
            End Get
            Set
                Me("ChartShowDayLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowWeekLines() As Boolean
            Get
                Return CType(Me("ChartShowWeekLines"),Boolean)
            End Get
            Set
                Me("ChartShowWeekLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowMonthLines() As Boolean
            Get
                Return CType(Me("ChartShowMonthLines"),Boolean)
            End Get
            Set
                Me("ChartShowMonthLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowQuarterLines() As Boolean
            Get
                Return CType(Me("ChartShowQuarterLines"),Boolean)
            End Get
            Set
                Me("ChartShowQuarterLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowYearLines() As Boolean
            Get
                Return CType(Me("ChartShowYearLines"),Boolean)
            End Get
            Set
                Me("ChartShowYearLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.4")>  _
        Public Property ChartRowHeightInches() As Single
            Get
                Return CType(Me("ChartRowHeightInches"),Single)
            End Get
            Set
                Me("ChartRowHeightInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.46")>  _
        Public Property CalendarHeightInches() As Single
            Get
                Return CType(Me("CalendarHeightInches"),Single)
            End Get
            Set
                Me("CalendarHeightInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowRowBackgroundStripes() As Boolean
            Get
                Return CType(Me("ChartShowRowBackgroundStripes"),Boolean)
            End Get
            Set
                Me("ChartShowRowBackgroundStripes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowNoWorkVerticalHatch() As Boolean
            Get
                Return CType(Me("ChartShowNoWorkVerticalHatch"),Boolean)
            End Get
            Set
                Me("ChartShowNoWorkVerticalHatch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowRowNumbers() As Boolean
            Get
                Return CType(Me("ChartShowRowNumbers"),Boolean)
            End Get
            Set
                Me("ChartShowRowNumbers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartShowBandNamesOnRows() As Boolean
            Get
                Return CType(Me("ChartShowBandNamesOnRows"),Boolean)
            End Get
            Set
                Me("ChartShowBandNamesOnRows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartShowBandRowBackground() As Boolean
            Get
                Return CType(Me("ChartShowBandRowBackground"),Boolean)
            End Get
            Set
                Me("ChartShowBandRowBackground") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowBandSummaryBars() As Boolean
            Get
                Return CType(Me("ChartShowBandSummaryBars"),Boolean)
            End Get
            Set
                Me("ChartShowBandSummaryBars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property CalendarInchesPerDay() As Single
            Get
                Return CType(Me("CalendarInchesPerDay"),Single)
            End Get
            Set
                Me("CalendarInchesPerDay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowTaskNumbers() As Boolean
            Get
                Return CType(Me("ChartShowTaskNumbers"),Boolean)
            End Get
            Set
                Me("ChartShowTaskNumbers") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowTaskNames() As Boolean
            Get
                Return CType(Me("ChartShowTaskNames"),Boolean)
            End Get
            Set
                Me("ChartShowTaskNames") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowTaskProgress() As Boolean
            Get
                Return CType(Me("ChartShowTaskProgress"),Boolean)
            End Get
            Set
                Me("ChartShowTaskProgress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowLinksSelectedHighlighted() As Boolean
            Get
                Return CType(Me("ChartShowLinksSelectedHighlighted"),Boolean)
            End Get
            Set
                Me("ChartShowLinksSelectedHighlighted") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowLinksAll() As Boolean
            Get
                Return CType(Me("ChartShowLinksAll"),Boolean)
            End Get
            Set
                Me("ChartShowLinksAll") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartShowLinksInBand() As Boolean
            Get
                Return CType(Me("ChartShowLinksInBand"),Boolean)
            End Get
            Set
                Me("ChartShowLinksInBand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartShowLinksExitingBand() As Boolean
            Get
                Return CType(Me("ChartShowLinksExitingBand"),Boolean)
            End Get
            Set
                Me("ChartShowLinksExitingBand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartTaskAllowStartedToBeMoved() As Boolean
            Get
                Return CType(Me("ChartTaskAllowStartedToBeMoved"),Boolean)
            End Get
            Set
                Me("ChartTaskAllowStartedToBeMoved") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartTaskAllowDayMove() As Boolean
            Get
                Return CType(Me("ChartTaskAllowDayMove"),Boolean)
            End Get
            Set
                Me("ChartTaskAllowDayMove") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartTaskAllowRowMove() As Boolean
            Get
                Return CType(Me("ChartTaskAllowRowMove"),Boolean)
            End Get
            Set
                Me("ChartTaskAllowRowMove") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartTaskMovedKeepDuration() As Boolean
            Get
                Return CType(Me("ChartTaskMovedKeepDuration"),Boolean)
            End Get
            Set
                Me("ChartTaskMovedKeepDuration") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartPrintZoneHide() As Boolean
            Get
                Return CType(Me("ChartPrintZoneHide"),Boolean)
            End Get
            Set
                Me("ChartPrintZoneHide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ChartZoomScale() As Single
            Get
                Return CType(Me("ChartZoomScale"),Single)
            End Get
            Set
                Me("ChartZoomScale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property TaskDefaultDuration() As Integer
            Get
                Return CType(Me("TaskDefaultDuration"),Integer)
            End Get
            Set
                Me("TaskDefaultDuration") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Work")>  _
        Public Property TaskDefaultDurationType() As String
            Get
                Return CType(Me("TaskDefaultDurationType"),String)
            End Get
            Set
                Me("TaskDefaultDurationType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Days")>  _
        Public Property TaskDefaultDurationUnits() As String
            Get
                Return CType(Me("TaskDefaultDurationUnits"),String)
            End Get
            Set
                Me("TaskDefaultDurationUnits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ASAP")>  _
        Public Property TaskDefaultConstraintType() As String
            Get
                Return CType(Me("TaskDefaultConstraintType"),String)
            End Get
            Set
                Me("TaskDefaultConstraintType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FS")>  _
        Public Property LinkDefaultType() As String
            Get
                Return CType(Me("LinkDefaultType"),String)
            End Get
            Set
                Me("LinkDefaultType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MenuBandsOn() As Boolean
            Get
                Return CType(Me("MenuBandsOn"),Boolean)
            End Get
            Set
                Me("MenuBandsOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuLinksOn() As Boolean
            Get
                Return CType(Me("MenuLinksOn"),Boolean)
            End Get
            Set
                Me("MenuLinksOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuCriticalPathOn() As Boolean
            Get
                Return CType(Me("MenuCriticalPathOn"),Boolean)
            End Get
            Set
                Me("MenuCriticalPathOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuTasksOn() As Boolean
            Get
                Return CType(Me("MenuTasksOn"),Boolean)
            End Get
            Set
                Me("MenuTasksOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuChartScaleOn() As Boolean
            Get
                Return CType(Me("MenuChartScaleOn"),Boolean)
            End Get
            Set
                Me("MenuChartScaleOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MenuRTBTextOn() As Boolean
            Get
                Return CType(Me("MenuRTBTextOn"),Boolean)
            End Get
            Set
                Me("MenuRTBTextOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MenuChartRowsOn() As Boolean
            Get
                Return CType(Me("MenuChartRowsOn"),Boolean)
            End Get
            Set
                Me("MenuChartRowsOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MenuTaskSnapOn() As Boolean
            Get
                Return CType(Me("MenuTaskSnapOn"),Boolean)
            End Get
            Set
                Me("MenuTaskSnapOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuPrintZoneOn() As Boolean
            Get
                Return CType(Me("MenuPrintZoneOn"),Boolean)
            End Get
            Set
                Me("MenuPrintZoneOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuTaskMoveOn() As Boolean
            Get
                Return CType(Me("MenuTaskMoveOn"),Boolean)
            End Get
            Set
                Me("MenuTaskMoveOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuTaskEditOn() As Boolean
            Get
                Return CType(Me("MenuTaskEditOn"),Boolean)
            End Get
            Set
                Me("MenuTaskEditOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MenuBandExpandCollapseOn() As Boolean
            Get
                Return CType(Me("MenuBandExpandCollapseOn"),Boolean)
            End Get
            Set
                Me("MenuBandExpandCollapseOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowTaskMileStones() As Boolean
            Get
                Return CType(Me("ChartShowTaskMileStones"),Boolean)
            End Get
            Set
                Me("ChartShowTaskMileStones") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChartShowTasksComplete() As Boolean
            Get
                Return CType(Me("ChartShowTasksComplete"),Boolean)
            End Get
            Set
                Me("ChartShowTasksComplete") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TaskNameDefaultLockPrintToDisplay() As Boolean
            Get
                Return CType(Me("TaskNameDefaultLockPrintToDisplay"),Boolean)
            End Get
            Set
                Me("TaskNameDefaultLockPrintToDisplay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TaskNameDefaultDisplayBorderLine() As Boolean
            Get
                Return CType(Me("TaskNameDefaultDisplayBorderLine"),Boolean)
            End Get
            Set
                Me("TaskNameDefaultDisplayBorderLine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TaskNameDefaultBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TaskNameDefaultBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TaskNameDefaultBorderColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property TaskNameDefaultBorderWidthInches() As Single
            Get
                Return CType(Me("TaskNameDefaultBorderWidthInches"),Single)
            End Get
            Set
                Me("TaskNameDefaultBorderWidthInches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solid")>  _
        Public Property TaskNameDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
            Get
                Return CType(Me("TaskNameDefaultBorderLineStyle"),Global.System.Drawing.Drawing2D.DashStyle)
            End Get
            Set
                Me("TaskNameDefaultBorderLineStyle") = value
            End Set
        End Property
    End Class
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Dalrelia.My.MySettings
            Get
                Return Global.Dalrelia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
