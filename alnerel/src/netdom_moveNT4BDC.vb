' Builds the shorter switch list for the netdom move NT4 BDC command: the shared machine and
' domain switches, an inline reboot checkbox and the closing Help item. It uses the same Ctr and
' SyntaxCtr stepping as the other netdom lists. That gives four items in slots 0 to 3, syntax
' positions 3 to 6, and a Count of 4.
Option Strict Off
Option Explicit On
Module NetDom_MoveNT4BDC

    Public Function InitializeNetDomMoveNT4BDCData() As MyCommandItemCollection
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
        CmdColl.Item(Ctr) = InitializeNetDomMachineSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        CmdColl.Item(Ctr).SyntaxPosition = SyntaxCtr

        'add /D switch to selected collection
        Ctr = Ctr + 1
        SyntaxCtr = SyntaxCtr + 1
        ReDim Preserve CmdColl.Item(Ctr)
        CmdColl.Item(Ctr) = InitializeNetDomDomainSharedSwitchData()
        CmdColl.Item(Ctr).Index = Ctr
        ' The domain switch is copied in here without setting IsRequired, unlike the move, query
        ' and remove lists.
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


        ' Help starts from a freshly declared item, not from InitializeMyCommandItem, and lands in
        ' slot 3 at syntax position 6.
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

        ' Count was set to Ctr + 1, which is 4 here, one more than Help's slot.
        Return CmdColl

    End Function


End Module
