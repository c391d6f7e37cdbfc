Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' DarkOwl's user-scoped settings, saved when the application shuts down
    ''' (MyApplication.SaveMySettingsOnExit) and read back at the next start.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = _
            CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared ReadOnly addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then My.Settings.Save()
        End Sub

        ''' <summary>
        ''' Mono writes a value that was only read, never set, as empty; setting each value again
        ''' before a save makes it write them all.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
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
        Public Property LastKnownThemeName() As String
            Get
                Return CType(Me("LastKnownThemeName"), String)
            End Get
            Set(ByVal value As String)
                Me("LastKnownThemeName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<default>")> _
        Public Property LastKnownLanguage() As String
            Get
                Return CType(Me("LastKnownLanguage"), String)
            End Get
            Set(ByVal value As String)
                Me("LastKnownLanguage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LoadAlarmsAtStartup() As Boolean
            Get
                Return CType(Me("LoadAlarmsAtStartup"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("LoadAlarmsAtStartup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property SaveAlarmsWhenClosing() As Boolean
            Get
                Return CType(Me("SaveAlarmsWhenClosing"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SaveAlarmsWhenClosing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property EnableNotifyIcon() As Boolean
            Get
                Return CType(Me("EnableNotifyIcon"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("EnableNotifyIcon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property StopAlarmOnDoubleClick() As Boolean
            Get
                Return CType(Me("StopAlarmOnDoubleClick"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("StopAlarmOnDoubleClick") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property HideForm() As Boolean
            Get
                Return CType(Me("HideForm"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HideForm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AskBeforeClosing() As Boolean
            Get
                Return CType(Me("AskBeforeClosing"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AskBeforeClosing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DisplayNotifyBubbles() As Boolean
            Get
                Return CType(Me("DisplayNotifyBubbles"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DisplayNotifyBubbles") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.DarkOwl.My.MySettings
            Get
                Return Global.DarkOwl.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
