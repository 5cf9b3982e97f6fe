<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0")> _
Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()), Settings)

    Public Shared ReadOnly Property [Default]() As Settings
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("800")> _
    Public Property ScreenWidth() As Integer
        Get
            Return CType(Me("ScreenWidth"), Integer)
        End Get
        Set(value As Integer)
            Me("ScreenWidth") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("600")> _
    Public Property ScreenHeight() As Integer
        Get
            Return CType(Me("ScreenHeight"), Integer)
        End Get
        Set(value As Integer)
            Me("ScreenHeight") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ScreenXLoc() As Integer
        Get
            Return CType(Me("ScreenXLoc"), Integer)
        End Get
        Set(value As Integer)
            Me("ScreenXLoc") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ScreenYLoc() As Integer
        Get
            Return CType(Me("ScreenYLoc"), Integer)
        End Get
        Set(value As Integer)
            Me("ScreenYLoc") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property OpenFileDialog() As String
        Get
            Return CType(Me("OpenFileDialog"), String)
        End Get
        Set(value As String)
            Me("OpenFileDialog") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property IsBugReportingEnabled() As Boolean
        Get
            Return CType(Me("IsBugReportingEnabled"), Boolean)
        End Get
        Set(value As Boolean)
            Me("IsBugReportingEnabled") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property IsAppRequestingUpdates() As Boolean
        Get
            Return CType(Me("IsAppRequestingUpdates"), Boolean)
        End Get
        Set(value As Boolean)
            Me("IsAppRequestingUpdates") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property NewVersion() As String
        Get
            Return CType(Me("NewVersion"), String)
        End Get
        Set(value As String)
            Me("NewVersion") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2010-10-20")> _
    Public Property NextVersionCheck() As Date
        Get
            Return CType(Me("NextVersionCheck"), Date)
        End Get
        Set(value As Date)
            Me("NextVersionCheck") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property RunID() As Integer
        Get
            Return CType(Me("RunID"), Integer)
        End Get
        Set(value As Integer)
            Me("RunID") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property HideWhenMinimized() As Boolean
        Get
            Return CType(Me("HideWhenMinimized"), Boolean)
        End Get
        Set(value As Boolean)
            Me("HideWhenMinimized") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("http://www.product.example/order.aspx")> _
    Public Property OrderURL() As String
        Get
            Return CType(Me("OrderURL"), String)
        End Get
        Set(value As String)
            Me("OrderURL") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("http://www.product.example/contact.aspx")> _
    Public Property ContactURL() As String
        Get
            Return CType(Me("ContactURL"), String)
        End Get
        Set(value As String)
            Me("ContactURL") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("YOUR_TRIAL_KEY")> _
    Public Property TrialKey() As String
        Get
            Return CType(Me("TrialKey"), String)
        End Get
        Set(value As String)
            Me("TrialKey") = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("http://www.product.example")> _
    Public Property WebsiteURL() As String
        Get
            Return CType(Me("WebsiteURL"), String)
        End Get
        Set(value As String)
            Me("WebsiteURL") = value
        End Set
    End Property
End Class
