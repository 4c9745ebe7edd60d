''' <summary>
''' Builds the leaf list for showing profile settings: a combo of four parameters to show, followed
''' by a help item. Each is appended with ReDim Preserve and given the next syntax slot, and Count
''' is set once both are in.
''' </summary>
Module Advfirewall_Show_AllProfiles
    ''' <summary>
    ''' Leaf list for showing profile settings. It holds one parameter chooser at slot 5 and a help
    ''' item at slot 6, both following slot 4.
    ''' </summary>
    Public Function InitializeAdvfirewallShowAllProfilesData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = False
        ParentList.IsEndOfBranch = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim NewCmd As New MyCommandItem

        Dim ItemIndex As Int32 = -1
        Dim Position As Int32 = 4

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Parameter"
            ' No IsRequired or ExclusiveToAll is set on this chooser, unlike the single settings
            ' in the set menus.
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
                ' Four entries: bound 3 matches Count 4.
                ReDim NewCmd.ComboBoxItems.Item(3)
                NewCmd.ComboBoxItems.Count = 4
                ' The True call before the entries and the False call on each entry line decide
                ' which slot is written, so each DisplayName and Switch pair must stay in this
                ' order.
                Declarations.IncrementComboIndex(True, True)
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Windows Firewall with Advanced Security on or off state."
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "state"
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Default inbound and outbound firewall behavior."
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "firewallpolicy"
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Firewall properties."
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "settings"
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Logging settings"
                NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "logging"
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            ' This help item uses "?" as its switch, unlike the "help" switch in the set menus. It
            ' also carries the help background color and the IsHelpItem flag.
            Dim CmdHelp As New MyCommandItem
            ' CmdHelp is created with New rather than Functions.InitializeMyCommandItem, so any
            ' defaults that function applies are absent and only the fields set below get values.
            ' It also gets no InputControlType.
            ItemIndex += 1
            Position += 1
            CmdHelp.Index = ItemIndex
            CmdHelp.DisplayName = "Help"
            CmdHelp.Switch = "?"
            CmdHelp.ExecuteOnDBLClick = True
            CmdHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            CmdHelp.IsHelpItem = True
            CmdHelp.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = CmdHelp

            ' ItemIndex ends at 1 and Position at 6, so Count is 2 and the help item sits one slot
            ' after the parameter chooser.
            ParentList.Count = ItemIndex + 1
            Return ParentList
    End Function
End Module
