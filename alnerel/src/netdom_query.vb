' Builds the switch list for the netdom query command. It opens with a required domain switch and
' a server text box, then adds the shared domain credentials. Three checkboxes (verify, reset and
' direct trust listing) declare conflicts through ExclusiveList, followed by the secure-prompt
' checkbox. A required combo box then picks the listing type from seven fixed values, and Help
' closes the list. Slots and syntax positions advance together as in the other netdom lists,
' ending with a Count of 10.
Option Strict Off
Option Explicit On
Module NetDom_Query

    Public Function InitializeNetDomQueryData() As MyCommandItemCollection
        Dim CmdColl As MyCommandItemCollection
        Dim Cmd As MyCommandItem

        CmdColl.ExtractDataOfSelectedItemOnly = False
        CmdColl.IsEndOfBranch = True
        CmdColl.CurrentlySelectedItemIndex = -1

        ' Both counters are incremented before each use. As a result, the domain switch lands in
        ' slot 0 at syntax position 3, and the listing-type combo lands in slot 8 at position 11.
        Dim Ctr As Integer = -1
        Dim SyntaxCtr As Integer = 2 '/ the first two is "netdom.exe command"

        '*
        '* SHARED SWITCHES
        '*

        '
        'ADD SHARED SWITCHES
        '
        'add /D switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomDomainSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr
        ' Query has no machine switch, so the required domain switch sits first here rather than
        ' second as in move and remove.
        CmdColl.Item(Ctr).IsRequired = True


        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Server"
        Cmd.Switch = "/server:"
        Cmd.InputControlType = InputControlTypeEnum.TextBox
        Cmd.AutoQuote = True
        Cmd.ConcatenateTextValueToPrevText = True
        Cmd.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        'add shared switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomDomainUserSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr


        'add shared switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomDomainPasswordSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Verify Secure Channel"
        Cmd.Switch = "/verify"
        ' ExclusiveList names other switches, each followed by a dash. Verify lists both /direct
        ' and /reset, while each of those two lists only /verify and not one another.
        Cmd.ExclusiveList = "/direct-/reset-"
        Cmd.InputControlType = InputControlTypeEnum.CheckBox
        Cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Reset Secure Channel"
        Cmd.Switch = "/reset"
        Cmd.ExclusiveList = "/verify-"
        Cmd.InputControlType = InputControlTypeEnum.CheckBox
        Cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Direct Trust Links Listing Only"
        Cmd.Switch = "/direct"
        Cmd.ExclusiveList = "/verify-"
        Cmd.InputControlType = InputControlTypeEnum.CheckBox
        Cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Use secure credentials popup"
        Cmd.Switch = "/securepasswordprompt"
        Cmd.InputControlType = InputControlTypeEnum.CheckBox
        Cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Type Of Listing"
        ' The combo box sets no Switch of its own. Its values live only in ComboBoxItems, each
        ' with identical DisplayName and Switch text.
        Cmd.InputControlType = InputControlTypeEnum.ComboBox
        ' The Count of 7 has to match the array size: ReDim with upper bound 6 gives slots 0 to 6.
        ' Because Preserve is not used, any earlier array is discarded.
        Cmd.ComboBoxItems.Count = 7
        ReDim Cmd.ComboBoxItems.Item(6)
        Cmd.ComboBoxItems.Item(0).DisplayName = "WORKSTATION"
        Cmd.ComboBoxItems.Item(0).Switch = "WORKSTATION"
        Cmd.ComboBoxItems.Item(1).DisplayName = "SERVER"
        Cmd.ComboBoxItems.Item(1).Switch = "SERVER"
        Cmd.ComboBoxItems.Item(2).DisplayName = "DC"
        Cmd.ComboBoxItems.Item(2).Switch = "DC"
        Cmd.ComboBoxItems.Item(3).DisplayName = "OU"
        Cmd.ComboBoxItems.Item(3).Switch = "OU"
        Cmd.ComboBoxItems.Item(4).DisplayName = "PDC"
        Cmd.ComboBoxItems.Item(4).Switch = "PDC"
        Cmd.ComboBoxItems.Item(5).DisplayName = "FSMO"
        Cmd.ComboBoxItems.Item(5).Switch = "FSMO"
        Cmd.ComboBoxItems.Item(6).DisplayName = "TRUST"
        Cmd.ComboBoxItems.Item(6).Switch = "TRUST"
        ' IsRequired is set on the combo itself. It is the only item in these lists that uses the
        ' group 2 background colour.
        Cmd.IsRequired = True
        Cmd.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd


        ' Help is added last, in slot 9 at syntax position 12, starting from a freshly declared
        ' item rather than from InitializeMyCommandItem.
        Dim HlpCMD As MyCommandItem
        'add Help contents
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        HlpCMD.Index = Ctr
        HlpCMD.DisplayName = "Help"
        HlpCMD.Switch = "/?"
        HlpCMD.ExecuteOnDBLClick = True
        HlpCMD.PermanentBgColor = globalHelpItemBackgroundColoR_
        HlpCMD.IsHelpItem = True
        HlpCMD.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = HlpCMD

        '*
        '* Set array count
        '*
        CmdColl.Count = Ctr + 1

        ' Count is Ctr + 1, which is ten here, one more than Help's slot.
        Return CmdColl

    End Function


End Module
