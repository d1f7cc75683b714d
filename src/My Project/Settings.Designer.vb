''' <summary>
''' The program's user-scoped settings, kept per user by My.Settings.Save.
''' </summary>
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono writes only the settings set in this run and leaves the others empty, so every setting
        ''' is set to its current value before it is saved.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property AppRunCount() As Integer
            Get
                Return CType(Me("AppRunCount"), Integer)
            End Get
            Set(value As Integer)
                Me("AppRunCount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AutoFade() As Boolean
            Get
                Return CType(Me("AutoFade"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AutoFade") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AutoStartDirectory() As String
            Get
                Return CType(Me("AutoStartDirectory"), String)
            End Get
            Set(value As String)
                Me("AutoStartDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AutoStartSiteFileName() As String
            Get
                Return CType(Me("AutoStartSiteFileName"), String)
            End Get
            Set(value As String)
                Me("AutoStartSiteFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AutoStartLogFIleName() As String
            Get
                Return CType(Me("AutoStartLogFIleName"), String)
            End Get
            Set(value As String)
                Me("AutoStartLogFIleName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AutoStartFlag() As Boolean
            Get
                Return CType(Me("AutoStartFlag"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AutoStartFlag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property ColumnOrder() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ColumnOrder"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(value As Global.System.Collections.Specialized.StringCollection)
                Me("ColumnOrder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property COPacketLoss() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("COPacketLoss"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(value As Global.System.Collections.Specialized.StringCollection)
                Me("COPacketLoss") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CustomVisibility() As String
            Get
                Return CType(Me("CustomVisibility"), String)
            End Get
            Set(value As String)
                Me("CustomVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DefaultVisibility() As String
            Get
                Return CType(Me("DefaultVisibility"), String)
            End Get
            Set(value As String)
                Me("DefaultVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FormatVisibility() As String
            Get
                Return CType(Me("FormatVisibility"), String)
            End Get
            Set(value As String)
                Me("FormatVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PacketLossVisibility() As String
            Get
                Return CType(Me("PacketLossVisibility"), String)
            End Get
            Set(value As String)
                Me("PacketLossVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DGVVisibility() As String
            Get
                Return CType(Me("DGVVisibility"), String)
            End Get
            Set(value As String)
                Me("DGVVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property DGVFont() As Integer
            Get
                Return CType(Me("DGVFont"), Integer)
            End Get
            Set(value As Integer)
                Me("DGVFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("250")>
        Public Property EndpointDelay() As Integer
            Get
                Return CType(Me("EndpointDelay"), Integer)
            End Get
            Set(value As Integer)
                Me("EndpointDelay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property FormSizeHeight() As Integer
            Get
                Return CType(Me("FormSizeHeight"), Integer)
            End Get
            Set(value As Integer)
                Me("FormSizeHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property FormSizeWidth() As Integer
            Get
                Return CType(Me("FormSizeWidth"), Integer)
            End Get
            Set(value As Integer)
                Me("FormSizeWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property GlobalPassword() As String
            Get
                Return CType(Me("GlobalPassword"), String)
            End Get
            Set(value As String)
                Me("GlobalPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("24")>
        Public Property GlobalPort() As Integer
            Get
                Return CType(Me("GlobalPort"), Integer)
            End Get
            Set(value As Integer)
                Me("GlobalPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("admin")>
        Public Property GlobalUserID() As String
            Get
                Return CType(Me("GlobalUserID"), String)
            End Get
            Set(value As String)
                Me("GlobalUserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("40")>
        Public Property OpacityMinimum() As Integer
            Get
                Return CType(Me("OpacityMinimum"), Integer)
            End Get
            Set(value As Integer)
                Me("OpacityMinimum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>
        Public Property OpacityMaximum() As Integer
            Get
                Return CType(Me("OpacityMaximum"), Integer)
            End Get
            Set(value As Integer)
                Me("OpacityMaximum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SaveStats() As Boolean
            Get
                Return CType(Me("SaveStats"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SaveStats") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")>
        Public Property SelectedRowTimeout() As Integer
            Get
                Return CType(Me("SelectedRowTimeout"), Integer)
            End Get
            Set(value As Integer)
                Me("SelectedRowTimeout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SoundOnCall() As Boolean
            Get
                Return CType(Me("SoundOnCall"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SoundOnCall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("6000")>
        Public Property TimeOutInCall() As Integer
            Get
                Return CType(Me("TimeOutInCall"), Integer)
            End Get
            Set(value As Integer)
                Me("TimeOutInCall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property Timeout() As Integer
            Get
                Return CType(Me("Timeout"), Integer)
            End Get
            Set(value As Integer)
                Me("Timeout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property TopMostFlag() As Boolean
            Get
                Return CType(Me("TopMostFlag"), Boolean)
            End Get
            Set(value As Boolean)
                Me("TopMostFlag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("VTCM2_Logs")>
        Public Property VTCM2LogDirectory() As String
            Get
                Return CType(Me("VTCM2LogDirectory"), String)
            End Get
            Set(value As String)
                Me("VTCM2LogDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property firstTimer() As Boolean
            Get
                Return CType(Me("firstTimer"), Boolean)
            End Get
            Set(value As Boolean)
                Me("firstTimer") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.VTCM2.My.MySettings
            Get
                Return Global.VTCM2.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
