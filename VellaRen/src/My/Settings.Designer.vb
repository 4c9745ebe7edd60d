Namespace My

    ''' <summary>
    ''' The program's user settings, kept per user by ApplicationSettingsBase and saved when the
    ''' program closes.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        Public Property AutoComplete() As Global.System.Windows.Forms.AutoCompleteStringCollection
            Get
                Return CType(Me("AutoComplete"), Global.System.Windows.Forms.AutoCompleteStringCollection)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.AutoCompleteStringCollection)
                Me("AutoComplete") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        Public Property Favourites() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Favourites"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("Favourites") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoCompleteEnabled() As Boolean
            Get
                Return CType(Me("AutoCompleteEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoCompleteEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoQuotePadding() As Boolean
            Get
                Return CType(Me("AutoQuotePadding"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoQuotePadding") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CapturePasswordsForAutoComplete() As Boolean
            Get
                Return CType(Me("CapturePasswordsForAutoComplete"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CapturePasswordsForAutoComplete") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property DependencySystemEnabled() As Boolean
            Get
                Return CType(Me("DependencySystemEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DependencySystemEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property DisplayFilesAfterRedirection() As Boolean
            Get
                Return CType(Me("DisplayFilesAfterRedirection"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DisplayFilesAfterRedirection") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DisplaySecondaryLogon() As Boolean
            Get
                Return CType(Me("DisplaySecondaryLogon"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DisplaySecondaryLogon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PasswordMaskingEnabled() As Boolean
            Get
                Return CType(Me("PasswordMaskingEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PasswordMaskingEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property QuickTutorEnabled() As Boolean
            Get
                Return CType(Me("QuickTutorEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("QuickTutorEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property SelectedSwitchSyntaxHighlightingEnabled() As Boolean
            Get
                Return CType(Me("SelectedSwitchSyntaxHighlightingEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SelectedSwitchSyntaxHighlightingEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FreewareMessageDisplayed() As Boolean
            Get
                Return CType(Me("FreewareMessageDisplayed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FreewareMessageDisplayed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property CXUID() As String
            Get
                Return CType(Me("CXUID"), String)
            End Get
            Set(ByVal value As String)
                Me("CXUID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TotalExecutions() As Integer
            Get
                Return CType(Me("TotalExecutions"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TotalExecutions") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public Property ExecutionHistoryDepth() As Integer
            Get
                Return CType(Me("ExecutionHistoryDepth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ExecutionHistoryDepth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public Property NavigationHistoryDepth() As Integer
            Get
                Return CType(Me("NavigationHistoryDepth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NavigationHistoryDepth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public Property MaximumAutoCompleteItems() As Integer
            Get
                Return CType(Me("MaximumAutoCompleteItems"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaximumAutoCompleteItems") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property MaximumFavouriteItems() As Integer
            Get
                Return CType(Me("MaximumFavouriteItems"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaximumFavouriteItems") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public Property MaximumSearchResultsDisplay() As String
            Get
                Return CType(Me("MaximumSearchResultsDisplay"), String)
            End Get
            Set(ByVal value As String)
                Me("MaximumSearchResultsDisplay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastFavouriteCategory() As String
            Get
                Return CType(Me("LastFavouriteCategory"), String)
            End Get
            Set(ByVal value As String)
                Me("LastFavouriteCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property FormHeightForBuilderTab() As Integer
            Get
                Return CType(Me("FormHeightForBuilderTab"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormHeightForBuilderTab") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property FormHeightForExecHistoryTab() As Integer
            Get
                Return CType(Me("FormHeightForExecHistoryTab"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormHeightForExecHistoryTab") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property FormHeightForFavoritesTab() As Integer
            Get
                Return CType(Me("FormHeightForFavoritesTab"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormHeightForFavoritesTab") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property FormHeightForSearchTab() As Integer
            Get
                Return CType(Me("FormHeightForSearchTab"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormHeightForSearchTab") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property FormHeightForHelpTab() As Integer
            Get
                Return CType(Me("FormHeightForHelpTab"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormHeightForHelpTab") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("703")> _
        Public Property MultiBrowseDialogWidth() As Integer
            Get
                Return CType(Me("MultiBrowseDialogWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MultiBrowseDialogWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("308")> _
        Public Property MultiBrowseDialogHeight() As Integer
            Get
                Return CType(Me("MultiBrowseDialogHeight"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MultiBrowseDialogHeight") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
