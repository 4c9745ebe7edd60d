' Builds the form items for a command that takes a required path argument. The path can be typed
' in or picked through a file-open dialog. A true/false /lf: switch tells the command whether the
' argument is a file path. These are followed by the same remote, credential, authentication and
' Unicode switches as the other builders, and a help switch. Items are created in sequence,
' numbered by a running index and syntax position, and appended one by one with ReDim Preserve.
' The call advances the shared globalNextSyntaxPosition_ by one, and the block order decides every
' Index and SyntaxPosition.
Option Explicit On
Option Strict On

Module WEvtUtil_GetLogInfo
    ''' <summary>
    ''' Produces a fresh eight-item collection on each call. Worked case: with
    ''' globalNextSyntaxPosition_ at 20 on entry, the global ends at 21, the path item gets
    ''' SyntaxPosition 22, the help item 29, and Count is 8.
    ''' </summary>
    Public Function InitializeWEvtUtilGetLogInfoData() As MyCommandItemCollection
        Dim WEvtUtil_GetLogInfo As New MyCommandItemCollection
        WEvtUtil_GetLogInfo.ExtractDataOfSelectedItemOnly = False
        WEvtUtil_GetLogInfo.IsEndOfBranch = True
        ' -1 is not a valid slot in the 0-based item array, so the new collection has nothing
        ' selected.
        WEvtUtil_GetLogInfo.CurrentlySelectedItemIndex = -1
        Dim CommandItem As New MyCommandItem
        ' CRIndex is pre-incremented in every block, so starting at -1 puts the path argument in
        ' slot 0.
        Dim CRIndex As Integer = -1
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' The local position starts from the global value after its single bump and is raised
        ' again before each item, so the first item sits one above the global.
        Dim CRSyntaxPosition As Integer = globalNextSyntaxPosition_

        'Arguement: LogFilePath
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Log/log file path"
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' This is the only item in the collection with a browse dialog; it keeps the TextBox
        ' control, so the path can still be typed.
        CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        CommandItem.IsRequired = True
        CommandItem.AutoQuote = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ' ReDim Preserve enlarges the array by one and retains the earlier entries; the slot must
        ' exist before the assignment that follows.
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem

        'Switch: Log/log file path Arguement: DefaultIsLogFilePath
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = " Log is log file path"
        ' Unlike the path argument, the /lf: choice has no IsRequired flag and is offered as a
        ' true/false list next to the text field.
        CommandItem.Switch = "/lf:"
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The True, True call comes before each list's entries. Every entry's index argument is
        ' then taken from a separate IncrementComboIndex(False, False) call in the order written.
        IncrementComboIndex(True, True)
        SetComboBoxData(CommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem


        'Switch: Remote computer Arguement: RemoteHost
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Remote computer"
        CommandItem.Switch = "/r:"
        ' The group numbers 54, 52, 53, 55 and 56 are used for the same switches in the sibling
        ' builders too; changing one here alone breaks that correspondence.
        CommandItem.SharedValuesGroupIndex = 54
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.AutoQuote = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem

        'Switch: User name Arguement: Username
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "User name"
        CommandItem.Switch = "/u:"
        ' The policy begins with the /r: text of the remote-computer item; the password item uses
        ' the /u: text instead, chaining it to user name.
        CommandItem.DependencyPolicies = "/r:^14~24"
        CommandItem.SharedValuesGroupIndex = 52
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.AutoQuote = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem

        'Switch: password Arguement: Password
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "password"
        CommandItem.Switch = "/p:"
        CommandItem.DependencyPolicies = "/u:^14~24"
        CommandItem.SharedValuesGroupIndex = 53
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword is set here only, and no AutoQuote is set for this item.
        CommandItem.IsPassword = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem

        'Switch: Authentication type Arguement: Authentication
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Authentication type"
        CommandItem.Switch = "/a:"
        CommandItem.DependencyPolicies = "/r:^14~24"
        CommandItem.SharedValuesGroupIndex = 55
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(CommandItem.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem

        'Switch: Display output in Unicode Arguement: Unicode
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Display output in Unicode"
        CommandItem.Switch = "/uni:"
        CommandItem.SharedValuesGroupIndex = 56
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(CommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = CommandItem

        'Help
        Dim HelpItem As New MyCommandItem
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        HelpItem.Index = CRIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogInfo.Item(CRIndex)
        WEvtUtil_GetLogInfo.Item(CRIndex) = HelpItem

        ' The array holds CRIndex + 1 entries after the last ReDim, and Count is set to match it.
        WEvtUtil_GetLogInfo.Count = CRIndex + 1
        Return WEvtUtil_GetLogInfo
    End Function
End Module
