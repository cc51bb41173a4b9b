Namespace My

    ' My.Settings: the seven save slots (seven key values then the speed), their names and the
    ' selected slot, user scoped. Written from Settings.settings.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        ' My.Application saves the settings on exit when SaveMySettingsOnExit is set.
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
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
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot1() As String
            Get
                Return CType(Me("Slot1"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot2() As String
            Get
                Return CType(Me("Slot2"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot3() As String
            Get
                Return CType(Me("Slot3"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot4() As String
            Get
                Return CType(Me("Slot4"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot5() As String
            Get
                Return CType(Me("Slot5"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot6() As String
            Get
                Return CType(Me("Slot6"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("46 35 144 45 36 33 34 42")> _
        Public Property Slot7() As String
            Get
                Return CType(Me("Slot7"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 1")> _
        Public Property Slot1Name() As String
            Get
                Return CType(Me("Slot1Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot1Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 2")> _
        Public Property Slot2Name() As String
            Get
                Return CType(Me("Slot2Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot2Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 3")> _
        Public Property Slot3Name() As String
            Get
                Return CType(Me("Slot3Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot3Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 4")> _
        Public Property Slot4Name() As String
            Get
                Return CType(Me("Slot4Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot4Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 5")> _
        Public Property Slot5Name() As String
            Get
                Return CType(Me("Slot5Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot5Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 6")> _
        Public Property Slot6Name() As String
            Get
                Return CType(Me("Slot6Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot6Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Slot 7")> _
        Public Property Slot7Name() As String
            Get
                Return CType(Me("Slot7Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Slot7Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SelectedSlot() As Integer
            Get
                Return CType(Me("SelectedSlot"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SelectedSlot") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.QFMouseKeys.My.MySettings
            Get
                Return Global.QFMouseKeys.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
