' Builds the switch list for the netdom move command as a MyCommandItemCollection, where each
' entry in the Item array carries its own Index and SyntaxPosition. The shared machine, domain and
' credential switches come from the Initialize...SharedSwitchData helpers. The OU, former-domain
' credential, reboot and secure-prompt items are built inline from InitializeMyCommandItem. Ctr
' (the array slot) and SyntaxCtr (the position in the command) advance together, so the order of
' the blocks here is the order of the switches. A Help item closes the list, and Count is set last
' from the final slot.
Option Strict Off
Option Explicit On
Module NetDom_Move

    Public Function InitializeNetDomMoveData() As MyCommandItemCollection
        Dim CmdColl As MyCommandItemCollection
        Dim Cmd As MyCommandItem

        ' The collection is declared without New and filled in field by field, so any field not
        ' set here keeps its default. A CurrentlySelectedItemIndex of -1 lies outside the 0-based
        ' Item array.
        CmdColl.ExtractDataOfSelectedItemOnly = False
        CmdColl.IsEndOfBranch = True
        CmdColl.CurrentlySelectedItemIndex = -1

        ' Ctr starts one below the first slot because each block increments it before use, so the
        ' first item lands in slot 0.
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
        ' SyntaxCtr is also raised before use, so the first switch gets position 3 and the item in
        ' slot k gets k + 3. Inserting or moving a block shifts every later position.
        SyntaxCtr = SyntaxCtr + 1
        ' ReDim Preserve grows the array to upper bound Ctr and keeps the earlier items. On this
        ' first call the array is still Nothing and is simply created.
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomMachineSharedSwitchData()
        ' The helper's own Index and SyntaxPosition are overwritten with this list's values,
        ' because the same helper also feeds the NT4 BDC, query and remove lists, where the switch
        ' sits in other slots.
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr

        'add /D switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomDomainSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr
        ' IsRequired is set on the stored element after the helper's result is copied in, so it
        ' belongs to this list. The NT4 BDC list leaves it unset.
        CmdColl.Item(Ctr).IsRequired = True


        ' Each inline item restarts from InitializeMyCommandItem, so no setting from the previous
        ' item carries over.
        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "OU"
        Cmd.Switch = "/ou:"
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

        'add shared switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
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
        Cmd.DisplayName = "Former Domain User"
        Cmd.Switch = "/userF:"
        Cmd.InputControlType = InputControlTypeEnum.TextBox
        Cmd.ConcatenateTextValueToPrevText = True
        Cmd.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Former Domain Password"
        Cmd.Switch = "/passwordF:"
        Cmd.InputControlType = InputControlTypeEnum.TextBox
        ' This is the only inline password entry in this list; the other two passwords come from
        ' the shared helpers.
        Cmd.IsPassword = True
        Cmd.ConcatenateTextValueToPrevText = True
        Cmd.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Cmd.SyntaxPosition = SyntaxCtr
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = Cmd

        Cmd = InitializeMyCommandItem
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        Cmd.Index = Ctr
        Cmd.DisplayName = "Re-Boot"
        Cmd.Switch = "/reboot"
        ' The reboot checkbox also carries a TextboxOnlySwitch of ":", the same pair of settings
        ' used by the reboot item in every list here that has one.
        Cmd.TextboxOnlySwitch = ":"
        Cmd.InputControlType = InputControlTypeEnum.CheckBox
        Cmd.ConcatenateTextValueToPrevText = True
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

        ' Help is declared fresh instead of taken from InitializeMyCommandItem, so every field not
        ' assigned below keeps the type's default value.
        Dim HlpCMD As MyCommandItem
        'add Help contents
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        HlpCMD.Index = Ctr
        HlpCMD.DisplayName = "Help"
        HlpCMD.Switch = "/?"
        ' Help alone is set to run on double click and flagged IsHelpItem. It stays last, so its
        ' SyntaxPosition is the highest: 14 here, in slot 11.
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

        ' Count was set to Ctr + 1, which is twelve for move and matches the array's slots 0 to
        ' 11.
        Return CmdColl

    End Function


End Module
