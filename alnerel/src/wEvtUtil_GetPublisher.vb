' Builds the form items for a command that takes a required publisher name. Two true/false
' switches follow: /ge: for metadata and /gm: for showing messages instead of numeric IDs. After
' those come an XML/Text output format choice, the shared remote, credential, authentication and
' Unicode switches, and a help switch. Each block takes a fresh item, advances the running index
' and syntax position, fills the item in and appends it through ReDim Preserve. Count is set after
' the last block. The call bumps the shared globalNextSyntaxPosition_ once, and the order of the
' blocks fixes the Index and SyntaxPosition of every item.
Option Explicit On
Option Strict On

Module WEvtUtil_GetPublisher
    ''' <summary>
    ''' Creates a new ten-item collection on each call. Worked case: with globalNextSyntaxPosition_
    ''' at 5 on entry, the global becomes 6, items receive Index 0 to 9 and SyntaxPosition 7 to 16,
    ''' and Count ends at 10.
    ''' </summary>
    Public Function InitializeWEvtUtilGetPublisherData() As MyCommandItemCollection
        Dim WEvtUtil_GetPublisher As New MyCommandItemCollection
        WEvtUtil_GetPublisher.ExtractDataOfSelectedItemOnly = False
        WEvtUtil_GetPublisher.IsEndOfBranch = True
        ' -1 is outside the 0-based slots, so no item is selected in the new collection.
        WEvtUtil_GetPublisher.CurrentlySelectedItemIndex = -1
        Dim CommandItem As New MyCommandItem
        ' Each block increments before use, so -1 makes the publisher argument slot 0 and the help
        ' item slot 9.
        Dim CRIndex As Integer = -1
        ' Only one step is taken from the shared counter per call, even though ten positions are
        ' handed out locally below.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Pre-incremented in each block, so the first item's position is the advanced global plus
        ' one.
        Dim CRSyntaxPosition As Integer = globalNextSyntaxPosition_

        'Arguement: publisher
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "publisher name"
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.IsRequired = True
        CommandItem.AutoQuote = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ' ReDim Preserve grows the array to CRIndex + 1 slots while keeping the items already
        ' stored; the assignment on the next line needs that slot.
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem


        'Switch: Get metadata information Arguement: GetMetadata
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Get metadata information"
        ' /ge: and /gm: are both true/false lists offered beside a text field, and both share the
        ' first item's background colour rather than the one used for the remote switches.
        CommandItem.Switch = "/ge:"
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The True, True call precedes each list. Each entry's index argument comes from its own
        ' IncrementComboIndex(False, False) call, evaluated in line order, so reordering entries
        ' changes their indexes.
        IncrementComboIndex(True, True)
        SetComboBoxData(CommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem

        'Arguement: DisplayNumericMessageID
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Display actual message instead of the numeric message ID"
        ' The comment above says Arguement, but this item sets a /gm: switch like the one before
        ' it.
        CommandItem.Switch = "/gm:"
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(CommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem


        'Switch: output format
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "output format"
        ' Of the combo-based switches in this builder, only the output format also sets AutoQuote.
        CommandItem.Switch = "/format:"
        CommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        CommandItem.AutoQuote = True
        IncrementComboIndex(True, True)
        ' The list shows "XML" and "Text" but passes the lowercase value given as the second
        ' argument.
        SetComboBoxData(CommandItem.ComboBoxItems, "XML", "xml", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "Text", "text", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem


        'Switch: Remote computer Arguement: RemoteHost
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "Remote computer"
        CommandItem.Switch = "/r:"
        ' The group numbers 54, 52, 53, 55 and 56 match those used for the same switches in the
        ' other builders; they need to stay the same everywhere.
        CommandItem.SharedValuesGroupIndex = 54
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.AutoQuote = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem

        'Switch: User name Arguement: Username
        CommandItem = InitializeMyCommandItem()
        CRIndex = CRIndex + 1
        CRSyntaxPosition = CRSyntaxPosition + 1
        CommandItem.Index = CRIndex
        CommandItem.DisplayName = "User name"
        CommandItem.Switch = "/u:"
        ' The policy string opens with the /r: text of the remote-computer item; /a: uses the same
        ' string, while /p: points at /u:.
        CommandItem.DependencyPolicies = "/r:^14~24"
        CommandItem.SharedValuesGroupIndex = 52
        CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.AutoQuote = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem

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
        ' Only the password item is flagged IsPassword, and it sets no AutoQuote.
        CommandItem.IsPassword = True
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem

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
        ' Four choices, given here in display/value pairs, with the value always in lowercase.
        SetComboBoxData(CommandItem.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(CommandItem.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        CommandItem.ConcatenateTextValueToPrevText = True
        CommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CommandItem.SyntaxPosition = CRSyntaxPosition
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem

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
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = CommandItem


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
        ReDim Preserve WEvtUtil_GetPublisher.Item(CRIndex)
        WEvtUtil_GetPublisher.Item(CRIndex) = HelpItem

        ' After the final ReDim the array has CRIndex + 1 entries, and Count is set to match it.
        WEvtUtil_GetPublisher.Count = CRIndex + 1
        Return WEvtUtil_GetPublisher
    End Function
End Module
