' Builds the switch list for the netdom remove command, slot by slot, the same way as the move
' list. The shared machine, domain and credential switches come first, then the reboot, force and
' secure-prompt checkboxes, and finally Help. The domain switch is marked required after being
' copied in. Each block raises Ctr and SyntaxCtr together, so the item in slot k sits at syntax
' position k + 3, and the list ends with ten items.
Option Strict Off
Option Explicit On
Module NetDom_Remove

    Public Function InitializeNetDomRemoveData() As MyCommandItemCollection
        Dim CmdColl As MyCommandItemCollection
        Dim Cmd As MyCommandItem

        CmdColl.ExtractDataOfSelectedItemOnly = False
        CmdColl.IsEndOfBranch = True
        CmdColl.CurrentlySelectedItemIndex = -1

        Dim Ctr As Integer = -1
        Dim SyntaxCtr As Integer = 2 '/ the first two is "netdom.exe command"

        '*
        '* SHARED SWITCHES
        '*

        '
        'ADD SHARED SWITCHES
        '
        'add shared switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        ' The machine switch comes first, in slot 0 at position 3, ahead of the domain switch in
        ' slot 1.
        CmdColl.Item(Ctr) = InitializeNetDomMachineSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr

        'add /D switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomDomainSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr
        ' The required flag is set on the stored element after the helper's result is copied in,
        ' so it belongs to the remove list and not to the shared helper.
        CmdColl.Item(Ctr).IsRequired = True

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

        'add shared switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        ' Machine user and password follow the domain credentials in slots 4 and 5, the same order
        ' the move list uses.
        CmdColl.Item(Ctr) = InitializeNetDomMachineUserSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr


        'add shared switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomMachinePasswordSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr


        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Re-Boot"
        Cmd.Switch = "/reboot"
        Cmd.TextboxOnlySwitch = ":"
        Cmd.InputControlType = InputControlTypeEnum.CheckBox
        Cmd.ConcatenateTextValueToPrevText = True
        Cmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        ' The force checkbox in slot 7 appears only in this list. Unlike reboot, it sets neither
        ' TextboxOnlySwitch nor ConcatenateTextValueToPrevText.
        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Forcefully unjoin the machine"
        Cmd.Switch = "/force"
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

        ' Help starts from a freshly declared item and lands in slot 9 at syntax position 12.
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

        ' Count is Ctr + 1, which is ten for remove and matches the array's slots 0 to 9.
        Return CmdColl

    End Function


End Module
