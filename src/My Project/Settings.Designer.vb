Namespace My

    'NOTE: This file is auto-generated from Settings.settings; do not modify it directly.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")> _
        Public Property MyComPort() As String
            Get
                Return CType(Me("MyComPort"), String)
            End Get
            Set(ByVal value As String)
                Me("MyComPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyDtrHigh() As String
            Get
                Return CType(Me("MyDtrHigh"), String)
            End Get
            Set(ByVal value As String)
                Me("MyDtrHigh") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyDtrLow() As String
            Get
                Return CType(Me("MyDtrLow"), String)
            End Get
            Set(ByVal value As String)
                Me("MyDtrLow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyRtsHigh() As String
            Get
                Return CType(Me("MyRtsHigh"), String)
            End Get
            Set(ByVal value As String)
                Me("MyRtsHigh") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyRtsLow() As String
            Get
                Return CType(Me("MyRtsLow"), String)
            End Get
            Set(ByVal value As String)
                Me("MyRtsLow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MyDtrState() As Boolean
            Get
                Return CType(Me("MyDtrState"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MyDtrState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MyRtsState() As Boolean
            Get
                Return CType(Me("MyRtsState"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MyRtsState") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.ComSwitcher64.My.MySettings
            Get
                Return Global.ComSwitcher64.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
