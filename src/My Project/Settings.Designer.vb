Namespace My

    '注意: 這個檔案是自動產生的，對應 Settings.settings。
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' 公司線路的 SQL Server 位址 (LoginForm1.IP比對)。
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("192.168.1.109,4567")>
        Public ReadOnly Property 公司線路位址() As String
            Get
                Return CType(Me("公司線路位址"), String)
            End Get
        End Property

        ' 測試線路的 SQL Server 位址 (LoginForm1.IP比對)。
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10,2433")>
        Public ReadOnly Property 測試線路位址() As String
            Get
                Return CType(Me("測試線路位址"), String)
            End Get
        End Property

        ' 自動更新下載 SYS-UPDATE.exe 的位址 (LoginForm1.登入)。
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://update-server.example/ERP/VALNOTRA-ERP/")>
        Public ReadOnly Property 更新位址() As String
            Get
                Return CType(Me("更新位址"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.NORSALIX.My.MySettings
            Get
                Return Global.NORSALIX.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
