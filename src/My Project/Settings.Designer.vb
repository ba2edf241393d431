Namespace My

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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("RoyalBlue")> _
        Public Property BCColorfacebook() As Global.System.Drawing.Color
            Get
                Return CType(Me("BCColorfacebook"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("BCColorfacebook") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DarkOrange")> _
        Public Property BCColormixi() As Global.System.Drawing.Color
            Get
                Return CType(Me("BCColormixi"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("BCColormixi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KidouKaisuu() As Integer
            Get
                Return CType(Me("KidouKaisuu"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KidouKaisuu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property KidouKaisuuMixi() As Integer
            Get
                Return CType(Me("KidouKaisuuMixi"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KidouKaisuuMixi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TodayKaisuu() As Integer
            Get
                Return CType(Me("TodayKaisuu"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TodayKaisuu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TodayKaisuuMixi() As Integer
            Get
                Return CType(Me("TodayKaisuuMixi"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TodayKaisuuMixi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("00:00:00")> _
        Public Property SouKidouJikan() As Global.System.TimeSpan
            Get
                Return CType(Me("SouKidouJikan"), Global.System.TimeSpan)
            End Get
            Set(ByVal value As Global.System.TimeSpan)
                Me("SouKidouJikan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("00:00:00")> _
        Public Property SouKidouJikanMixi() As Global.System.TimeSpan
            Get
                Return CType(Me("SouKidouJikanMixi"), Global.System.TimeSpan)
            End Get
            Set(ByVal value As Global.System.TimeSpan)
                Me("SouKidouJikanMixi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("00:00:00")> _
        Public Property TodayShiyouJikan() As Global.System.TimeSpan
            Get
                Return CType(Me("TodayShiyouJikan"), Global.System.TimeSpan)
            End Get
            Set(ByVal value As Global.System.TimeSpan)
                Me("TodayShiyouJikan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("00:00:00")> _
        Public Property TodayShiyouJikanMixi() As Global.System.TimeSpan
            Get
                Return CType(Me("TodayShiyouJikanMixi"), Global.System.TimeSpan)
            End Get
            Set(ByVal value As Global.System.TimeSpan)
                Me("TodayShiyouJikanMixi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")> _
        Public Property TodayKa() As Date
            Get
                Return CType(Me("TodayKa"), Date)
            End Get
            Set(ByVal value As Date)
                Me("TodayKa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")> _
        Public Property TodayKaMixi() As Date
            Get
                Return CType(Me("TodayKaMixi"), Date)
            End Get
            Set(ByVal value As Date)
                Me("TodayKaMixi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property FormPoint() As Global.System.Drawing.Point
            Get
                Return CType(Me("FormPoint"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("FormPoint") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("917, 569")> _
        Public Property FormSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("FormSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("FormSize") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.mixiHolic.My.MySettings
            Get
                Return Global.mixiHolic.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
