' Builds the ordered list of form items for one command line: a required, auto-quoted log-name
' argument, then switches for output format, remote computer, user name, password, authentication
' type and Unicode output, and a trailing help switch. Every block follows the same steps: take a
' fresh item, advance the running index and syntax position, set its properties, grow the item
' array by one and store the item there. The only state shared with the rest of the program is
' globalNextSyntaxPosition_, which each call advances once. The order of the blocks fixes each
' item's Index and SyntaxPosition.
Option Explicit On
Option Strict On

Module WEvtUtil_GetLogs
    ''' <summary>
    ''' Returns a new collection on every call. Worked case: if globalNextSyntaxPosition_ is 10 on
    ''' entry, it leaves as 11, the eight items get Index 0 to 7 and SyntaxPosition 12 to 19, and
    ''' Count is 8.
    ''' </summary>
    Public Function InitializeWEvtUtilGetLogsData() As MyCommandItemCollection
        Dim WEvtUtil_GetLogs As New MyCommandItemCollection
        WEvtUtil_GetLogs.ExtractDataOfSelectedItemOnly = False
        WEvtUtil_GetLogs.IsEndOfBranch = True
        ' -1 lies outside the 0-based item range, so no item of the new collection starts out as
        ' the selected one.
        WEvtUtil_GetLogs.CurrentlySelectedItemIndex = -1
        Dim CommandItem As New MyCommandItem
        ' Starting at -1 means the first increment gives slot 0; after each block the value equals
        ' the last filled array slot.
        Dim CRIndex As Integer = -1
        ' The global is advanced only once per call, while the local copy below keeps counting up
        ' for every item.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Each block increments this before assigning it, so the first item gets one more than the
        ' already advanced global.
        Dim CRSyntaxPosition As Integer = globalNextSyntaxPosition_

        'Arguement: log name
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "log name"
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.IsRequired = True
        CommandItem.AutoQuote = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ' ReDim Preserve grows the array to CRIndex + 1 slots and keeps the items already stored;
        ' without it the assignment below would be out of range.
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

        'Switch: output format
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "output format"
        CommandItem.Switch = "/format:"
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        CommandItem.AutoQuote = True
        ' This call with True, True comes before the entries of the list. Each entry then takes
        ' its index argument from its own IncrementComboIndex(False, False) call, evaluated in
        ' line order, so moving a SetComboBoxData line changes which index it receives.
        IncrementComboIndex(True, True)
        SetComboBoxData(CommandItem.ComboBoxItems, "XML", "xml", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "Text", "text", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

        'Switch: Remote computer Arguement: RemoteHost
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Remote computer"
        CommandItem.Switch = "/r:"
        ' The three builders in this document give the same group numbers to the same switches (54
        ' for /r:, 52 for /u:, 53 for /p:, 55 for /a:, 56 for /uni:), so keep these numbers
        ' aligned across them.
        CommandItem.SharedValuesGroupIndex = 54
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.AutoQuote = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

        'Switch: User name Arguement: Username
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "User name"
        CommandItem.Switch = "/u:"
        ' The policy string starts with the /r: switch text of the remote-computer item, so this
        ' item is tied to that switch; /a: uses the same string.
        CommandItem.DependencyPolicies = "/r:^14~24"
        CommandItem.SharedValuesGroupIndex = 52
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.AutoQuote = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

        'Switch: password Arguement: Password
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "password"
        CommandItem.Switch = "/p:"
        ' Password points at /u: instead, which chains it to the user name item, and that item is
        ' in turn tied to /r:.
        CommandItem.DependencyPolicies = "/u:^14~24"
        CommandItem.SharedValuesGroupIndex = 53
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Password is the only item here marked IsPassword, and unlike user name it does not set
        ' AutoQuote.
        CommandItem.IsPassword = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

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
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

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
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = CommandItem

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
        ReDim Preserve WEvtUtil_GetLogs.Item(CRIndex)
        WEvtUtil_GetLogs.Item(CRIndex) = HelpItem

        ' Count is set once at the end and matches the array length, because the last ReDim left
        ' CRIndex + 1 slots.
        WEvtUtil_GetLogs.Count = CRIndex + 1
        Return WEvtUtil_GetLogs
    End Function
End Module
