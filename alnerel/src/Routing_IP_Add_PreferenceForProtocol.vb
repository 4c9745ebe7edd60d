''' <summary>
''' Builds a fresh MyCommandItemCollection for setting a routing protocol's preference level and
''' returns it. There are three entries: a protocol choice, a level text box and help. They occupy
''' slots 0 to 2 and syntax positions 6 to 8. The collection flags match those of every other list
''' in this document. The item is rebuilt with New between entries, so no field set for one entry
''' carries into the next.
''' </summary>
Module Routing_IP_Add_PreferenceForProtocol


#Region "IP Routing Preference For Protocol Netsh Installation"
    ''' <summary>
    ''' Builds the list for a routing protocol's preference level: a protocol choice and a level,
    ''' both required, then help. The bound 2 gives three slots, matching Count = 3.
    ''' </summary>
    Function InitializeNetshRoutingIPAddPreferenceForProtocolData() As MyCommandItemCollection

        ' Count and the ReDim bound have to change together. Three slots means an upper bound of 2
        ' and a Count of 3.
        Dim TmpCommandItemCollection As MyCommandItemCollection
        ReDim TmpCommandItemCollection.Item(2)
        TmpCommandItemCollection.Count = 3
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        TmpCommandItemCollection.IsEndOfBranch = True
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1

        '''''''''''''''''''''''''''''''
        Dim ThisCommandItem As MyCommandItem
        ' Slot, Index and SyntaxPosition advance together, from 0 and 6 up to 2 and 8. A new entry
        ' needs all three renumbered, including help's.
        ThisCommandItem.Index = 0
        ThisCommandItem.DisplayName = "Protocol"
        ThisCommandItem.Switch = "proto="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The bound 6 gives seven choices, matching Count = 7. They are kept in alphabetical order
        ' by DisplayName.
        ReDim ThisCommandItem.ComboBoxItems.Item(6)
        ThisCommandItem.ComboBoxItems.Count = 7
        ThisCommandItem.ComboBoxItems.Item(0).DisplayName = "Auto-Static"
        ThisCommandItem.ComboBoxItems.Item(0).Switch = "autostatic"
        ThisCommandItem.ComboBoxItems.Item(1).DisplayName = "Local"
        ThisCommandItem.ComboBoxItems.Item(1).Switch = "local"
        ThisCommandItem.ComboBoxItems.Item(2).DisplayName = "Network Management"
        ThisCommandItem.ComboBoxItems.Item(2).Switch = "netmgmt"
        ThisCommandItem.ComboBoxItems.Item(3).DisplayName = "Non dial on demand"
        ThisCommandItem.ComboBoxItems.Item(3).Switch = "nondod"
        ThisCommandItem.ComboBoxItems.Item(4).DisplayName = "OSPF"
        ThisCommandItem.ComboBoxItems.Item(4).Switch = "ospf"
        ThisCommandItem.ComboBoxItems.Item(5).DisplayName = "RIP"
        ThisCommandItem.ComboBoxItems.Item(5).Switch = "rip"
        ThisCommandItem.ComboBoxItems.Item(6).DisplayName = "Static"
        ThisCommandItem.ComboBoxItems.Item(6).Switch = "static"
        ' Protocol is required but sets no AutoQuote, unlike the level entry below it. Both are in
        ' colour group 1.
        ThisCommandItem.IsRequired = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 6
        TmpCommandItemCollection.Item(0) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 1
        ThisCommandItem.DisplayName = "Preference Level"
        ' The level is free text, and no range is checked here.
        ThisCommandItem.Switch = "preflevel="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 7
        TmpCommandItemCollection.Item(1) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ' Help sits last, at slot 2 and position 8, and uses "?" as its switch, as the
        ' persistent-route list does. A new parameter goes before it and moves it to slot 3 and
        ' position 9.
        ThisCommandItem.Index = 2
        ThisCommandItem.DisplayName = "Help"
        ThisCommandItem.Switch = "?"
        ThisCommandItem.ExecuteOnDBLClick = True
        ThisCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ThisCommandItem.IsHelpItem = True
        ThisCommandItem.SyntaxPosition = 8
        TmpCommandItemCollection.Item(2) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        Return TmpCommandItemCollection
    End Function
#End Region


End Module
