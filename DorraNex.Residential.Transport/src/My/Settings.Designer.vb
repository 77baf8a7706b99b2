Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The transport's connection strings. MainConnectionString is replaced at load by the DAL's
    ''' AssignConnectionString (from the program's MainConnectionString appSetting), as in the other
    ''' parts' settings.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(Local)\BraviTia;Initial Catalog=IVR5;Integrated Security=True")> _
        Public ReadOnly Property MainConnectionString() As String
            Get
                Return CType(Me("MainConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=IVR5.sdf")> _
        Public ReadOnly Property MainConnectionStringMobile() As String
            Get
                Return CType(Me("MainConnectionStringMobile"), String)
            End Get
        End Property

        Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            BriroZo.Utils.MySettings.AssignConnectionString.Invoke(Me)
        End Sub
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.DorraNex.Residential.Transport.My.MySettings
            Get
                Return Global.DorraNex.Residential.Transport.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
