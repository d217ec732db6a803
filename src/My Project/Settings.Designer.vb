Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        ' With SaveMySettingsOnExit, the settings are saved when the application shuts down.
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property QuellOrdner() As String
            Get
                Return CType(Me("QuellOrdner"), String)
            End Get
            Set(value As String)
                Me("QuellOrdner") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ZielOrdner() As String
            Get
                Return CType(Me("ZielOrdner"), String)
            End Get
            Set(value As String)
                Me("ZielOrdner") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ZielOrdnerVideo() As String
            Get
                Return CType(Me("ZielOrdnerVideo"), String)
            End Get
            Set(value As String)
                Me("ZielOrdnerVideo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property OriginalLöschen() As Boolean
            Get
                Return CType(Me("OriginalLöschen"), Boolean)
            End Get
            Set(value As Boolean)
                Me("OriginalLöschen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property KeinDatum() As Boolean
            Get
                Return CType(Me("KeinDatum"), Boolean)
            End Get
            Set(value As Boolean)
                Me("KeinDatum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Doppelt() As Boolean
            Get
                Return CType(Me("Doppelt"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Doppelt") = value
            End Set
        End Property

        ' The mail server that frmRegister sends the licence request to.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("server1.mailhost.example")> _
        Public ReadOnly Property SmtpServer() As String
            Get
                Return CType(Me("SmtpServer"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Bilder_Kopieren_Version_2.My.MySettings
            Get
                Return Global.Bilder_Kopieren_Version_2.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
