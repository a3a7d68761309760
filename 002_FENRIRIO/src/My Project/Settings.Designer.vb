Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("fenririo")>
        Public Property Settings_password() As String
            Get
                Return CType(Me("Settings_password"), String)
            End Get
            Set
                Me("Settings_password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost")>
        Public Property CouchDB_serverurl() As String
            Get
                Return CType(Me("CouchDB_serverurl"), String)
            End Get
            Set
                Me("CouchDB_serverurl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("5984")>
        Public Property CouchDB_serverPort() As String
            Get
                Return CType(Me("CouchDB_serverPort"), String)
            End Get
            Set
                Me("CouchDB_serverPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255,0,128,0")>
        Public Property color_target() As String
            Get
                Return CType(Me("color_target"), String)
            End Get
            Set
                Me("color_target") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255,169,169,169")>
        Public Property color_tolerances() As String
            Get
                Return CType(Me("color_tolerances"), String)
            End Get
            Set
                Me("color_tolerances") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255,255,165,0")>
        Public Property color_calibration_old() As String
            Get
                Return CType(Me("color_calibration_old"), String)
            End Get
            Set
                Me("color_calibration_old") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255,255,0,0")>
        Public Property color_calibration_new() As String
            Get
                Return CType(Me("color_calibration_new"), String)
            End Get
            Set
                Me("color_calibration_new") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("TXT")>
        Public Property export_format() As String
            Get
                Return CType(Me("export_format"), String)
            End Get
            Set
                Me("export_format") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property export_folder() As String
            Get
                Return CType(Me("export_folder"), String)
            End Get
            Set
                Me("export_folder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("en")>
        Public Property language() As String
            Get
                Return CType(Me("language"), String)
            End Get
            Set
                Me("language") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.FENRIRIO.My.MySettings
            Get
                Return Global.FENRIRIO.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
