Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")> _
Partial Friend NotInheritable Class SettingsSearch
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As SettingsSearch = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SettingsSearch), SettingsSearch)

    Public Shared ReadOnly Property [Default]() As SettingsSearch
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityNumberSearchResultOutput() As Integer
        Get
            Return CType(Me("ActivityNumberSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityNumberSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityNumberSearchField() As String
        Get
            Return CType(Me("ActivityNumberSearchField"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityNumberSearchField") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityNumberSearchStart() As String
        Get
            Return CType(Me("ActivityNumberSearchStart"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityNumberSearchStart") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityNumberSearchEnd() As String
        Get
            Return CType(Me("ActivityNumberSearchEnd"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityNumberSearchEnd") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityNameSearchResultOutput() As Integer
        Get
            Return CType(Me("ActivityNameSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityNameSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityNameSearchField1() As String
        Get
            Return CType(Me("ActivityNameSearchField1"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityNameSearchField1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityNameSearchField2() As String
        Get
            Return CType(Me("ActivityNameSearchField2"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityNameSearchField2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityNameSearchField3() As String
        Get
            Return CType(Me("ActivityNameSearchField3"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityNameSearchField3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityNameSearchMethod() As Integer
        Get
            Return CType(Me("ActivityNameSearchMethod"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityNameSearchMethod") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ActivityNameIgnoreCase() As Boolean
        Get
            Return CType(Me("ActivityNameIgnoreCase"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ActivityNameIgnoreCase") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityClassSearchResultOutput() As Integer
        Get
            Return CType(Me("ActivityClassSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityClassSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityCodeSearchResultOutput() As Integer
        Get
            Return CType(Me("ActivityCodeSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityCodeSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityCodeSearchField1() As String
        Get
            Return CType(Me("ActivityCodeSearchField1"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityCodeSearchField1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityCodeSearchField2() As String
        Get
            Return CType(Me("ActivityCodeSearchField2"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityCodeSearchField2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityCodeSearchField3() As String
        Get
            Return CType(Me("ActivityCodeSearchField3"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityCodeSearchField3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityCodeSearchField4() As String
        Get
            Return CType(Me("ActivityCodeSearchField4"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityCodeSearchField4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityCodeSearchField5() As String
        Get
            Return CType(Me("ActivityCodeSearchField5"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityCodeSearchField5") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityCodeSearchField6() As String
        Get
            Return CType(Me("ActivityCodeSearchField6"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityCodeSearchField6") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityCodeSearchMethod() As Integer
        Get
            Return CType(Me("ActivityCodeSearchMethod"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityCodeSearchMethod") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityIDSearchResultOutput() As Integer
        Get
            Return CType(Me("ActivityIDSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityIDSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ActivityIDSearchField() As String
        Get
            Return CType(Me("ActivityIDSearchField"), String)
        End Get
        Set(ByVal value As String)
            Me("ActivityIDSearchField") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ActivityIDIgnoreCase() As Boolean
        Get
            Return CType(Me("ActivityIDIgnoreCase"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ActivityIDIgnoreCase") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property BandNameSearchResultOutput() As Integer
        Get
            Return CType(Me("BandNameSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("BandNameSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property BandNameSearchField1() As String
        Get
            Return CType(Me("BandNameSearchField1"), String)
        End Get
        Set(ByVal value As String)
            Me("BandNameSearchField1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property BandNameSearchField2() As String
        Get
            Return CType(Me("BandNameSearchField2"), String)
        End Get
        Set(ByVal value As String)
            Me("BandNameSearchField2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property BandNameSearchField3() As String
        Get
            Return CType(Me("BandNameSearchField3"), String)
        End Get
        Set(ByVal value As String)
            Me("BandNameSearchField3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property BandNameIgnoreCase() As Boolean
        Get
            Return CType(Me("BandNameIgnoreCase"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("BandNameIgnoreCase") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property BandNameSearchMethod() As Integer
        Get
            Return CType(Me("BandNameSearchMethod"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("BandNameSearchMethod") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property SearchTabSelected() As Integer
        Get
            Return CType(Me("SearchTabSelected"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("SearchTabSelected") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ResourceNameSearchField1() As String
        Get
            Return CType(Me("ResourceNameSearchField1"), String)
        End Get
        Set(ByVal value As String)
            Me("ResourceNameSearchField1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ResourceNameSearchField2() As String
        Get
            Return CType(Me("ResourceNameSearchField2"), String)
        End Get
        Set(ByVal value As String)
            Me("ResourceNameSearchField2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property ResourceNameSearchField3() As String
        Get
            Return CType(Me("ResourceNameSearchField3"), String)
        End Get
        Set(ByVal value As String)
            Me("ResourceNameSearchField3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ResourceNameSearchMethod() As Integer
        Get
            Return CType(Me("ResourceNameSearchMethod"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceNameSearchMethod") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ResourceNameSearchResultOutput() As Integer
        Get
            Return CType(Me("ResourceNameSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceNameSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ResourceNameIgnoreCase() As Boolean
        Get
            Return CType(Me("ResourceNameIgnoreCase"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ResourceNameIgnoreCase") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityNumberSearchSource() As Integer
        Get
            Return CType(Me("ActivityNumberSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityNumberSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityNameSearchSource() As Integer
        Get
            Return CType(Me("ActivityNameSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityNameSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityClassSearchSource() As Integer
        Get
            Return CType(Me("ActivityClassSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityClassSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityIdSearchSource() As Integer
        Get
            Return CType(Me("ActivityIdSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityIdSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ActivityCodeSearchSource() As Integer
        Get
            Return CType(Me("ActivityCodeSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ActivityCodeSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property BandNameSearchSource() As Integer
        Get
            Return CType(Me("BandNameSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("BandNameSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ResourceNameSearchSource() As Integer
        Get
            Return CType(Me("ResourceNameSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ResourceNameSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property WbsNameSearchSource() As Integer
        Get
            Return CType(Me("WbsNameSearchSource"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("WbsNameSearchSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property WbsNameSearchResultOutput() As Integer
        Get
            Return CType(Me("WbsNameSearchResultOutput"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("WbsNameSearchResultOutput") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property WbsNameIgnoreCase() As Boolean
        Get
            Return CType(Me("WbsNameIgnoreCase"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("WbsNameIgnoreCase") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property WbsNameSearchField1() As String
        Get
            Return CType(Me("WbsNameSearchField1"), String)
        End Get
        Set(ByVal value As String)
            Me("WbsNameSearchField1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property WbsNameSearchField2() As String
        Get
            Return CType(Me("WbsNameSearchField2"), String)
        End Get
        Set(ByVal value As String)
            Me("WbsNameSearchField2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property WbsNameSearchField3() As String
        Get
            Return CType(Me("WbsNameSearchField3"), String)
        End Get
        Set(ByVal value As String)
            Me("WbsNameSearchField3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property WbsNameSearchMethod() As Integer
        Get
            Return CType(Me("WbsNameSearchMethod"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("WbsNameSearchMethod") = value
        End Set
    End Property
End Class
