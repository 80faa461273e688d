Namespace My

    'The user-scoped settings that FormSetting loads at start and saves on closing the settings
    'window and on exit.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End Region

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
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SettingSaveFolder() As String
            Get
                Return CType(Me("SettingSaveFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingSaveFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SettingSaveFileName() As String
            Get
                Return CType(Me("SettingSaveFileName"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingSaveFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SettingAddDate() As Boolean
            Get
                Return CType(Me("SettingAddDate"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingAddDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SettingAddTime() As Boolean
            Get
                Return CType(Me("SettingAddTime"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingAddTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SettingAddIndex() As Boolean
            Get
                Return CType(Me("SettingAddIndex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingAddIndex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SettingIndexInitial() As Integer
            Get
                Return CType(Me("SettingIndexInitial"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettingIndexInitial") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SettingIndexIncrement() As Integer
            Get
                Return CType(Me("SettingIndexIncrement"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettingIndexIncrement") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SettingIndexDigit() As Integer
            Get
                Return CType(Me("SettingIndexDigit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettingIndexDigit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SettingAddIndexNumSave() As Boolean
            Get
                Return CType(Me("SettingAddIndexNumSave"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingAddIndexNumSave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SettingSound() As Boolean
            Get
                Return CType(Me("SettingSound"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingSound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SettingSelectSound() As String
            Get
                Return CType(Me("SettingSelectSound"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingSelectSound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SettingSelectWaveFileName() As String
            Get
                Return CType(Me("SettingSelectWaveFileName"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingSelectWaveFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property SettingSaveFileType() As Integer
            Get
                Return CType(Me("SettingSaveFileType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettingSaveFileType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property SettingPrintKey() As Integer
            Get
                Return CType(Me("SettingPrintKey"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SettingPrintKey") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.TorviTia.My.MySettings
            Get
                Return Global.TorviTia.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
