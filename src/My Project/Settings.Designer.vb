Namespace My

    'The user settings of Settings.settings: S0 to S16 hold the AT boxes, S19 the send box,
    'S20 the AT command combo and S21 the saved AT command list.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        'Saves the settings when the application shuts down, if SaveMySettingsOnExit is set.
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S0() As String
            Get
                Return CType(Me("S0"), String)
            End Get
            Set(value As String)
                Me("S0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S1() As String
            Get
                Return CType(Me("S1"), String)
            End Get
            Set(value As String)
                Me("S1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S2() As String
            Get
                Return CType(Me("S2"), String)
            End Get
            Set(value As String)
                Me("S2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S3() As String
            Get
                Return CType(Me("S3"), String)
            End Get
            Set(value As String)
                Me("S3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S4() As String
            Get
                Return CType(Me("S4"), String)
            End Get
            Set(value As String)
                Me("S4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S5() As String
            Get
                Return CType(Me("S5"), String)
            End Get
            Set(value As String)
                Me("S5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S6() As String
            Get
                Return CType(Me("S6"), String)
            End Get
            Set(value As String)
                Me("S6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S7() As String
            Get
                Return CType(Me("S7"), String)
            End Get
            Set(value As String)
                Me("S7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S8() As String
            Get
                Return CType(Me("S8"), String)
            End Get
            Set(value As String)
                Me("S8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S9() As String
            Get
                Return CType(Me("S9"), String)
            End Get
            Set(value As String)
                Me("S9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S10() As String
            Get
                Return CType(Me("S10"), String)
            End Get
            Set(value As String)
                Me("S10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S11() As String
            Get
                Return CType(Me("S11"), String)
            End Get
            Set(value As String)
                Me("S11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S12() As String
            Get
                Return CType(Me("S12"), String)
            End Get
            Set(value As String)
                Me("S12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S13() As String
            Get
                Return CType(Me("S13"), String)
            End Get
            Set(value As String)
                Me("S13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S14() As String
            Get
                Return CType(Me("S14"), String)
            End Get
            Set(value As String)
                Me("S14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S15() As String
            Get
                Return CType(Me("S15"), String)
            End Get
            Set(value As String)
                Me("S15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S16() As String
            Get
                Return CType(Me("S16"), String)
            End Get
            Set(value As String)
                Me("S16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S19() As String
            Get
                Return CType(Me("S19"), String)
            End Get
            Set(value As String)
                Me("S19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S20() As String
            Get
                Return CType(Me("S20"), String)
            End Get
            Set(value As String)
                Me("S20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property S21() As String
            Get
                Return CType(Me("S21"), String)
            End Get
            Set(value As String)
                Me("S21") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.GarteNex.My.MySettings
            Get
                Return Global.GarteNex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
