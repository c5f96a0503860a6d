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

        ' 同意を得たマシンのドライブ情報
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Drive() As String
            Get
                Return CType(Me("Drive"), String)
            End Get
            Set(ByVal value As String)
                Me("Drive") = value
            End Set
        End Property

        ' モード・色・桁数・角度の設定文字列
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("O00200R")>
        Public Property Type() As String
            Get
                Return CType(Me("Type"), String)
            End Get
            Set(ByVal value As String)
                Me("Type") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.eBigCalculator_VBNET.My.MySettings
            Get
                Return Global.eBigCalculator_VBNET.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
