''' <summary>
''' Builds the item collection for the routing IP "set preferenceforprotocol" leaf branch. It fills
''' three items: a required protocol choice from seven fixed switch values, a required typed
''' preference level, and a help item. Each item's SyntaxPosition sets its order in the assembled
''' command line: protocol at 6, level at 7, help at 8.
''' </summary>
Module Routing_IP_Set_PreferenceForProtocol

    ''' <summary>
    ''' Leaf branch for "set preferenceforprotocol". Both the protocol and the level are required.
    ''' </summary>
    Public Function InitializeNetshRoutingIPSetPreferenceForProtocolData() As MyCommandItemCollection

        With InitializeNetshRoutingIPSetPreferenceForProtocolData

            ' Count must equal the number of array slots. New MyCommandItem(2) takes an upper
            ' bound, so it gives three slots, indexes 0 to 2, and each is filled below.
            .Count = 3
            .Item = New MyCommandItem(2) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid indexes 0 to 2, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1

        End With
        With InitializeNetshRoutingIPSetPreferenceForProtocolData.Item(0)

            .Index = 0
            .DisplayName = "Protocol"
            .Switch = "proto="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 6 gives seven entries to match Count 7. They are listed in
            ' alphabetical order of their labels.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(6) {}
            .ComboBoxItems.Count = 7
            .ComboBoxItems.Item(0).DisplayName = "Auto-Static"
            .ComboBoxItems.Item(0).Switch = "autostatic"
            .ComboBoxItems.Item(1).DisplayName = "Local"
            .ComboBoxItems.Item(1).Switch = "local"
            .ComboBoxItems.Item(2).DisplayName = "Network Management"
            .ComboBoxItems.Item(2).Switch = "netmgmt"
            .ComboBoxItems.Item(3).DisplayName = "Non dial on demand"
            .ComboBoxItems.Item(3).Switch = "nondod"
            .ComboBoxItems.Item(4).DisplayName = "OSPF"
            .ComboBoxItems.Item(4).Switch = "ospf"
            .ComboBoxItems.Item(5).DisplayName = "RIP"
            .ComboBoxItems.Item(5).Switch = "rip"
            .ComboBoxItems.Item(6).DisplayName = "Static"
            .ComboBoxItems.Item(6).Switch = "static"
            ' The chosen switch follows "proto=", for example "proto=ospf", and comes before
            ' preflevel at position 7.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6

        End With
        With InitializeNetshRoutingIPSetPreferenceForProtocolData.Item(1)

            .Index = 1
            .DisplayName = "Preference Level"
            ' With ConcatenateTextValueToPrevText set, the typed level joins "preflevel=" with no
            ' space, so a typed 3 gives "preflevel=3".
            .Switch = "preflevel="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With
        With InitializeNetshRoutingIPSetPreferenceForProtocolData.Item(2)

            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help comes last at position 8, after both required fields, and takes the shared help
            ' colour instead of group 1's.
            .SyntaxPosition = 8

        End With
    End Function

End Module
