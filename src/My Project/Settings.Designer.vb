Namespace My

    ''' <summary>
    ''' The user's settings, kept between runs: the recent files, the emulator's MIDI output and
    ''' its window position.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MRU1() As String
            Get
                Return CType(Me("MRU1"), String)
            End Get
            Set(value As String)
                Me("MRU1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MRU2() As String
            Get
                Return CType(Me("MRU2"), String)
            End Get
            Set(value As String)
                Me("MRU2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MRU3() As String
            Get
                Return CType(Me("MRU3"), String)
            End Get
            Set(value As String)
                Me("MRU3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MRU4() As String
            Get
                Return CType(Me("MRU4"), String)
            End Get
            Set(value As String)
                Me("MRU4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MRU5() As String
            Get
                Return CType(Me("MRU5"), String)
            End Get
            Set(value As String)
                Me("MRU5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LastMidiOut() As String
            Get
                Return CType(Me("LastMidiOut"), String)
            End Get
            Set(value As String)
                Me("LastMidiOut") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EmulatorSet() As Boolean
            Get
                Return CType(Me("EmulatorSet"), Boolean)
            End Get
            Set(value As Boolean)
                Me("EmulatorSet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EmulatorTop() As Integer
            Get
                Return CType(Me("EmulatorTop"), Integer)
            End Get
            Set(value As Integer)
                Me("EmulatorTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EmulatorLeft() As Integer
            Get
                Return CType(Me("EmulatorLeft"), Integer)
            End Get
            Set(value As Integer)
                Me("EmulatorLeft") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.FennoRel.My.MySettings
            Get
                Return Global.FennoRel.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
