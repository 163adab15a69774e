Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property CommPortIndex() As Integer
            Get
                Return CType(Me("CommPortIndex"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CommPortIndex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9600")> _
        Public Property BaudRate() As Integer
            Get
                Return CType(Me("BaudRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BaudRate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("One")> _
        Public Property StopBits() As Global.System.IO.Ports.StopBits
            Get
                Return CType(Me("StopBits"), Global.System.IO.Ports.StopBits)
            End Get
            Set(ByVal value As Global.System.IO.Ports.StopBits)
                Me("StopBits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowAppChangeWarning() As Boolean
            Get
                Return CType(Me("ShowAppChangeWarning"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowAppChangeWarning") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")> _
        Public Property HistroyTime() As Long
            Get
                Return CType(Me("HistroyTime"), Long)
            End Get
            Set(ByVal value As Long)
                Me("HistroyTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property RecallOnSet() As Boolean
            Get
                Return CType(Me("RecallOnSet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RecallOnSet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoScaleLive() As Boolean
            Get
                Return CType(Me("AutoScaleLive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoScaleLive") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property LiveGridBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LiveGridBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("LiveGridBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Lime")> _
        Public Property LiveGridPlotColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LiveGridPlotColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("LiveGridPlotColor") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.prgAccuStep.My.MySettings
            Get
                Return Global.prgAccuStep.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
