Namespace My

    ''' <summary>
    ''' The user-scoped settings that the forms read, write and bind to.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        ''' <summary>
        ''' Mono's settings provider writes an empty value for a setting still at its default, which
        ''' then reads back as "" or False; assigning each value before the save writes it out.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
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

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property widowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("widowSize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("widowSize") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property 進行状況ダイアログを表示しない() As Boolean
            Get
                Return CType(Me("進行状況ダイアログを表示しない"), Boolean)
            End Get
            Set
                Me("進行状況ダイアログを表示しない") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("A")>
        Public Property 既定設定集合名() As String
            Get
                Return CType(Me("既定設定集合名"), String)
            End Get
            Set
                Me("既定設定集合名") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property 詳細設定表示() As Boolean
            Get
                Return CType(Me("詳細設定表示"), Boolean)
            End Get
            Set
                Me("詳細設定表示") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property 設定集合表示() As Boolean
            Get
                Return CType(Me("設定集合表示"), Boolean)
            End Get
            Set
                Me("設定集合表示") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property バックアップ基本フォルダ() As String
            Get
                Return CType(Me("バックアップ基本フォルダ"), String)
            End Get
            Set
                Me("バックアップ基本フォルダ") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("yyyy/MM/dd HH:mm:ss")>
        Public Property 日時書式() As String
            Get
                Return CType(Me("日時書式"), String)
            End Get
            Set
                Me("日時書式") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.FitCopy.My.MySettings
            Get
                Return Global.FitCopy.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
