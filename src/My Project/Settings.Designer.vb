Namespace My

    ' The user-scoped settings of Settings.settings, kept by My.Settings.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property ComPreset() As Integer
            Get
                Return CType(Me("ComPreset"), Integer)
            End Get
            Set(value As Integer)
                Me("ComPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property SpeedPreset() As Integer
            Get
                Return CType(Me("SpeedPreset"), Integer)
            End Get
            Set(value As Integer)
                Me("SpeedPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property HrdV5() As Boolean
            Get
                Return CType(Me("HrdV5"), Boolean)
            End Get
            Set(value As Boolean)
                Me("HrdV5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoClosePreset() As Boolean
            Get
                Return CType(Me("AutoClosePreset"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AutoClosePreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property RunHrdPreset() As Boolean
            Get
                Return CType(Me("RunHrdPreset"), Boolean)
            End Get
            Set(value As Boolean)
                Me("RunHrdPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoStartPreset() As Boolean
            Get
                Return CType(Me("AutoStartPreset"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AutoStartPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IconyfyPreset() As Boolean
            Get
                Return CType(Me("IconyfyPreset"), Boolean)
            End Get
            Set(value As Boolean)
                Me("IconyfyPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PcShtDwnPreset() As Boolean
            Get
                Return CType(Me("PcShtDwnPreset"), Boolean)
            End Get
            Set(value As Boolean)
                Me("PcShtDwnPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property RunSkypePreset() As Boolean
            Get
                Return CType(Me("RunSkypePreset"), Boolean)
            End Get
            Set(value As Boolean)
                Me("RunSkypePreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property MainFormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("MainFormLocation"), Global.System.Drawing.Point)
            End Get
            Set(value As Global.System.Drawing.Point)
                Me("MainFormLocation") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.WakeupFT.My.MySettings
            Get
                Return Global.WakeupFT.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
