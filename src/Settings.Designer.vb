<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")> _
Friend NotInheritable Class SettingsCalendar
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As SettingsCalendar = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SettingsCalendar), SettingsCalendar)

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Shared ReadOnly Property [Default]() As SettingsCalendar
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property DisplaySeqDay() As Boolean
        Get
            Return CType(Me("DisplaySeqDay"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("DisplaySeqDay") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property DisplaySeqWeek() As Boolean
        Get
            Return CType(Me("DisplaySeqWeek"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("DisplaySeqWeek") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property DisplaySeqMonth() As Boolean
        Get
            Return CType(Me("DisplaySeqMonth"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("DisplaySeqMonth") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property DisplaySeqQuarter() As Boolean
        Get
            Return CType(Me("DisplaySeqQuarter"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("DisplaySeqQuarter") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property DisplaySeqYear() As Boolean
        Get
            Return CType(Me("DisplaySeqYear"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("DisplaySeqYear") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property CalendarSeqFirstDayOfWeek() As Integer
        Get
            Return CType(Me("CalendarSeqFirstDayOfWeek"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("CalendarSeqFirstDayOfWeek") = value
        End Set
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")> _
Friend NotInheritable Class SettingsP3
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As SettingsP3 = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SettingsP3), SettingsP3)

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Shared ReadOnly Property [Default]() As SettingsP3
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("5")> _
    Public Property P3LinkLagDurationUnits() As Integer
        Get
            Return CType(Me("P3LinkLagDurationUnits"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("P3LinkLagDurationUnits") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property P3ActivityDurationUnits() As Integer
        Get
            Return CType(Me("P3ActivityDurationUnits"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("P3ActivityDurationUnits") = value
        End Set
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")> _
Friend NotInheritable Class SettingsResource
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As SettingsResource = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SettingsResource), SettingsResource)

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Shared ReadOnly Property [Default]() As SettingsResource
        Get
            Return defaultInstance
        End Get
    End Property

    ''' <summary>
    ''' As My.Settings.Save: under Mono a value still at its default would be written as an empty
    ''' string (the resource name colour then reads back as Color.Empty), so each loaded value is
    ''' handed back to itself before the save.
    ''' </summary>
    Public Overrides Sub Save()
        For Each lValue As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
            lValue.PropertyValue = lValue.PropertyValue
        Next
        MyBase.Save()
    End Sub

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ResourceAssignmentDefaultWorkType() As Integer
        Get
            Return CType(Me("ResourceAssignmentDefaultWorkType"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceAssignmentDefaultWorkType") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("8")> _
    Public Property ResourceDefaultFixedAmountPerDay() As Single
        Get
            Return CType(Me("ResourceDefaultFixedAmountPerDay"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceDefaultFixedAmountPerDay") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property ResourceDefaultFixedAmountPerDayUnits() As Integer
        Get
            Return CType(Me("ResourceDefaultFixedAmountPerDayUnits"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceDefaultFixedAmountPerDayUnits") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property ResourceDefaultCostInterval() As Integer
        Get
            Return CType(Me("ResourceDefaultCostInterval"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceDefaultCostInterval") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ResourceDefaultDurationAssignmentQuantityUnits() As String
        Get
            Return CType(Me("ResourceDefaultDurationAssignmentQuantityUnits"), String)
        End Get
        Set(ByVal value As String)
            Me("ResourceDefaultDurationAssignmentQuantityUnits") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ResourceNameDefaultAllCaps() As Boolean
        Get
            Return CType(Me("ResourceNameDefaultAllCaps"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ResourceNameDefaultAllCaps") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property ResourceNameDefaultAutoScale() As Boolean
        Get
            Return CType(Me("ResourceNameDefaultAutoScale"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ResourceNameDefaultAutoScale") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ResourceNameDefaultAutoSize() As Boolean
        Get
            Return CType(Me("ResourceNameDefaultAutoSize"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ResourceNameDefaultAutoSize") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("White")> _
    Public Property ResourceNameDefaultBackColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("ResourceNameDefaultBackColor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ResourceNameDefaultBackColor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("255")> _
    Public Property ResourceNameDefaultBackColorTransparency() As Integer
        Get
            Return CType(Me("ResourceNameDefaultBackColorTransparency"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceNameDefaultBackColorTransparency") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
    Public Property ResourceNameDefaultBorderColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("ResourceNameDefaultBorderColor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ResourceNameDefaultBorderColor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Solid")> _
    Public Property ResourceNameDefaultBorderLineStyle() As Global.System.Drawing.Drawing2D.DashStyle
        Get
            Return CType(Me("ResourceNameDefaultBorderLineStyle"), Global.System.Drawing.Drawing2D.DashStyle)
        End Get
        Set(ByVal value As Global.System.Drawing.Drawing2D.DashStyle)
            Me("ResourceNameDefaultBorderLineStyle") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0.01")> _
    Public Property ResourceNameDefaultBorderWidthInches() As Single
        Get
            Return CType(Me("ResourceNameDefaultBorderWidthInches"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceNameDefaultBorderWidthInches") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ResourceNameDefaultDisplayBorderLine() As Boolean
        Get
            Return CType(Me("ResourceNameDefaultDisplayBorderLine"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ResourceNameDefaultDisplayBorderLine") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ResourceNameDefaultFixed() As Boolean
        Get
            Return CType(Me("ResourceNameDefaultFixed"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ResourceNameDefaultFixed") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
    Public Property ResourceNameDefaultForeColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("ResourceNameDefaultForeColor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ResourceNameDefaultForeColor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Blue")> _
    Public Property ResourceNameDefaultHiddenColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("ResourceNameDefaultHiddenColor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ResourceNameDefaultHiddenColor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt, style=Bold, Italic")> _
    Public Property ResourceNameDefaultHiddenFont() As Global.System.Drawing.Font
        Get
            Return CType(Me("ResourceNameDefaultHiddenFont"), Global.System.Drawing.Font)
        End Get
        Set(ByVal value As Global.System.Drawing.Font)
            Me("ResourceNameDefaultHiddenFont") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0.01")> _
    Public Property ResourceNameDefaultOffsetXInches() As Single
        Get
            Return CType(Me("ResourceNameDefaultOffsetXInches"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceNameDefaultOffsetXInches") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("-0.01")> _
    Public Property ResourceNameDefaultOffsetYInches() As Single
        Get
            Return CType(Me("ResourceNameDefaultOffsetYInches"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceNameDefaultOffsetYInches") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt, style=Bold")> _
    Public Property ResourceNameDefaultTextFont() As Global.System.Drawing.Font
        Get
            Return CType(Me("ResourceNameDefaultTextFont"), Global.System.Drawing.Font)
        End Get
        Set(ByVal value As Global.System.Drawing.Font)
            Me("ResourceNameDefaultTextFont") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0.5")> _
    Public Property ResourceNameDefaultTextMinWidthInches() As Single
        Get
            Return CType(Me("ResourceNameDefaultTextMinWidthInches"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceNameDefaultTextMinWidthInches") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property ResourceDefaultDurationAssignmentQuantity() As Single
        Get
            Return CType(Me("ResourceDefaultDurationAssignmentQuantity"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceDefaultDurationAssignmentQuantity") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("40")> _
    Public Property ResourceDefaultFixedAssignmentWorkAmount() As Single
        Get
            Return CType(Me("ResourceDefaultFixedAssignmentWorkAmount"), Single)
        End Get
        Set(ByVal value As Single)
            Me("ResourceDefaultFixedAssignmentWorkAmount") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property ResourceDefaultFixedAssignmentWorkUnits() As Integer
        Get
            Return CType(Me("ResourceDefaultFixedAssignmentWorkUnits"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceDefaultFixedAssignmentWorkUnits") = value
        End Set
    End Property
End Class
