Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The user's settings, kept between runs by My.Settings.Save: the column widths of the main
    ''' window, the encrypted wireless settings, and the last device name and drive written to.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("294")> _
        Public Property devicecolwidth() As Integer
            Get
                Return CType(Me("devicecolwidth"), Integer)
            End Get
            Set(value As Integer)
                Me("devicecolwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property ipaddresscolwidth() As Integer
            Get
                Return CType(Me("ipaddresscolwidth"), Integer)
            End Get
            Set(value As Integer)
                Me("ipaddresscolwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property macaddresscolwidth() As Integer
            Get
                Return CType(Me("macaddresscolwidth"), Integer)
            End Get
            Set(value As Integer)
                Me("macaddresscolwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property appsettings_enc() As String
            Get
                Return CType(Me("appsettings_enc"), String)
            End Get
            Set(value As String)
                Me("appsettings_enc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property lastdevicename() As String
            Get
                Return CType(Me("lastdevicename"), String)
            End Get
            Set(value As String)
                Me("lastdevicename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property lastconfigwrite() As String
            Get
                Return CType(Me("lastconfigwrite"), String)
            End Get
            Set(value As String)
                Me("lastconfigwrite") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.JalriVio.My.MySettings
            Get
                Return Global.JalriVio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
