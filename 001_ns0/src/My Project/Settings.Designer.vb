''' <summary>
''' The settings class of My Project/Settings.settings (what Visual Studio generates from it): user
''' settings kept per user by the default settings provider, written by Save().
''' </summary>
Namespace My
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default] As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The position of the last chosen colour palette in the palette list.</summary>
        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property PaletteIdx As Integer
            Get
                Return CType(Me("PaletteIdx"), Integer)
            End Get
            Set(value As Integer)
                Me("PaletteIdx") = value
            End Set
        End Property

        ''' <summary>0 small, 1 medium, anything else large icons in the pack manager.</summary>
        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("2")>
        Public Property IconSize As Integer
            Get
                Return CType(Me("IconSize"), Integer)
            End Get
            Set(value As Integer)
                Me("IconSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property TrialKey As String
            Get
                Return CType(Me("TrialKey"), String)
            End Get
            Set(value As String)
                Me("TrialKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property TrialMail As String
            Get
                Return CType(Me("TrialMail"), String)
            End Get
            Set(value As String)
                Me("TrialMail") = value
            End Set
        End Property

        ''' <summary>The licence server the pack serial checks post to (frmPackInstaller, frmIconMergeInstaller).</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("https://license-server.example")>
        Public ReadOnly Property LicenseServerUrl As String
            Get
                Return CType(Me("LicenseServerUrl"), String)
            End Get
        End Property

        ''' <summary>The licence server the project serial check posts to (frmAddProject).</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("https://licensing.example")>
        Public ReadOnly Property ProjectLicenseServerUrl As String
            Get
                Return CType(Me("ProjectLicenseServerUrl"), String)
            End Get
        End Property

        ''' <summary>The update list (an XML serialized List(Of TelvaLin.Update)) Check for Update reads.</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("https://vendor.example/folder-icon/updates.xml")>
        Public ReadOnly Property UpdateUrl As String
            Get
                Return CType(Me("UpdateUrl"), String)
            End Get
        End Property

        ''' <summary>The latest offers page frmLatestOffers shows.</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("https://vendor.example/offers/")>
        Public ReadOnly Property OffersUrl As String
            Get
                Return CType(Me("OffersUrl"), String)
            End Get
        End Property

        ''' <summary>The address frmUpdates opens to see that the machine is online before a download.</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("http://www.google.com")>
        Public ReadOnly Property ConnectionCheckUrl As String
            Get
                Return CType(Me("ConnectionCheckUrl"), String)
            End Get
        End Property
    End Class

    ''' <summary>My.Settings.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
