''' <summary>
''' Builds the menu data for DNSCMD /NodeDelete as six slots: the shared server switch item, a
''' required Zone combo offering root hints or cache, a required Node Name combo whose only preset
''' entry is the zone root "@", Tree and no-confirmation check boxes, and Help. It follows the same
''' pattern as the Info menu. Count sizes the Item array, and a reused local item is reset to
''' Nothing before each entry. Index and SyntaxPosition rise with the slot number, positions running
''' 5 to 9.
''' </summary>
Module DNSCMDNodeDelete

    Public Function InitializeDNSCMDNodeDeleteData() As MyCommandItemCollection

        Dim _4thCascadingMenuItem As MyCommandItem
        With InitializeDNSCMDNodeDeleteData

            ' Count 6 gives upper bound 5 for slots 0 to 5; every assignment below must stay
            ' within it.
            .Count = 6
            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 'Initial or default value
            .ParentName = "DNSCMD /NodeDelete"

            '1** Shared Switch
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

            '2ND********************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 1
            _4thCascadingMenuItem.DisplayName = "Zone"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.ComboBox

            ' Two entries, bound 1: "Root Hints" maps to "/roothints" and "Cache" to "/cache".
            _4thCascadingMenuItem.ComboBoxItems.Count = 2
            ReDim _4thCascadingMenuItem.ComboBoxItems.Item(_4thCascadingMenuItem.ComboBoxItems.Count - 1)

            _4thCascadingMenuItem.ComboBoxItems.Item(0).DisplayName = "Root Hints"
            _4thCascadingMenuItem.ComboBoxItems.Item(0).Switch = "/roothints"

            _4thCascadingMenuItem.ComboBoxItems.Item(1).DisplayName = "Cache"
            _4thCascadingMenuItem.ComboBoxItems.Item(1).Switch = "/cache"

            _4thCascadingMenuItem.AutoQuote = True 'ComboBoxItems.Item(0).DisplayName can contain spaces
            ' Zone and Node Name are the only items here marked required; the check boxes below
            ' are not.
            _4thCascadingMenuItem.IsRequired = True

            ' Group 3 colour sets the Zone entry apart from the group 1 items that follow.
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 5
            .Item(1) = _4thCascadingMenuItem

            '_3RD ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 2
            _4thCascadingMenuItem.DisplayName = "Node Name"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.ComboBox


            ' A single preset entry whose switch "@" is the literal text for the zone root; no
            ' other node names are listed.
            _4thCascadingMenuItem.ComboBoxItems.Count = 1
            ReDim _4thCascadingMenuItem.ComboBoxItems.Item(_4thCascadingMenuItem.ComboBoxItems.Count - 1)

            _4thCascadingMenuItem.ComboBoxItems.Item(0).DisplayName = "Zone Root"
            _4thCascadingMenuItem.ComboBoxItems.Item(0).Switch = "@"


            ' Unlike the Zone combo, no AutoQuote is set here, so it keeps its default after the
            ' reset.
            _4thCascadingMenuItem.IsRequired = True
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 6
            .Item(2) = _4thCascadingMenuItem

            '_4th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 3
            _4thCascadingMenuItem.DisplayName = "Tree"
            _4thCascadingMenuItem.Switch = "/tree"
            ' Check boxes carry their switch directly on the item, "/tree" here and "/f" below,
            ' rather than through combo entries.
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 7
            .Item(3) = _4thCascadingMenuItem

            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 4
            _4thCascadingMenuItem.DisplayName = "Do Not Ask For Confirmation"
            _4thCascadingMenuItem.Switch = "/f"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 8
            .Item(4) = _4thCascadingMenuItem

            '_6th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 5
            _4thCascadingMenuItem.DisplayName = "Help"
            _4thCascadingMenuItem.Switch = "/?"
            ' Same Help entry as in the Info menu, but at position 9 because of the extra items
            ' before it.
            _4thCascadingMenuItem.ExecuteOnDBLClick = True
            _4thCascadingMenuItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            _4thCascadingMenuItem.IsHelpItem = True
            _4thCascadingMenuItem.SyntaxPosition = 9
            .Item(5) = _4thCascadingMenuItem


        End With

    End Function

End Module
