''' <summary>
''' Builds the six-item parameter list for showing routes in the routing table. It uses the same
''' items, switches, choices and positions as the destinations list: operator, destination address
''' and mask, view, protocol, and help. No item is marked IsRequired. The list carries the flags set
''' on every shown parameter list: extraction not limited to the selected item, IsEndOfBranch True
''' and no starting selection.
''' </summary>
Module Routing_IP_Show_RTMRoutes
Function InitializeNetshRoutingIPShowRTMRoutesData() As MyCommandItemCollection
    Dim CommandsList As MyCommandItemCollection = Nothing

    ' Count feeds the ReDim below, so it must be set first; 6 items means indexes 0 to 5.
    CommandsList.Count = 6
    ReDim CommandsList.Item(CommandsList.Count - 1)
    CommandsList.ExtractDataOfSelectedItemOnly = False
    CommandsList.IsEndOfBranch = True
    CommandsList.CurrentlySelectedItemIndex = -1

    ' Each Index equals the item's array slot, and the two must be kept matching when items are
    ' added or moved.
    With CommandsList.Item(0)
        .Index = 0
        .DisplayName = "Operator"
        .Switch = "operator="
        .InputControlType = InputControlTypeEnum.ComboBox
        .AutoQuote = True

        ' The combo array is sized with a literal 2 before Count is set to 3; the literal must
        ' stay at Count minus 1 if the choices change.
        ReDim .ComboBoxItems.Item(2)
        .ComboBoxItems.Count = 3
        .ComboBoxItems.Item(0).DisplayName = "Matching specified destination"
        .ComboBoxItems.Item(0).Switch = "matching"

        .ComboBoxItems.Item(1).DisplayName = "Shorter than specified destination"
        .ComboBoxItems.Item(1).Switch = "shorterthan"

        .ComboBoxItems.Item(2).DisplayName = "Longer than specified destination"
        .ComboBoxItems.Item(2).Switch = "longerthan"

        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition starts at 6, one after the top-level switches at 5, and rises by one per
        ' item.
        .SyntaxPosition = 6
    End With

    With CommandsList.Item(1)
        .Index = 1
        .DisplayName = "Destination Address"
        .Switch = "dest="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 7
    End With

    With CommandsList.Item(2)
        .Index = 2
        .DisplayName = "Destination Mask"
        .Switch = "mask="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 8
    End With

    With CommandsList.Item(3)
        .Index = 3
        .DisplayName = "View"
        .Switch = "view="
        .InputControlType = InputControlTypeEnum.ComboBox

        ReDim .ComboBoxItems.Item(2)
        .ComboBoxItems.Count = 3
        .ComboBoxItems.Item(0).DisplayName = "Unicast"
        .ComboBoxItems.Item(0).Switch = "unicast"

        .ComboBoxItems.Item(1).DisplayName = "Multicast"
        .ComboBoxItems.Item(1).Switch = "multicast"

        .ComboBoxItems.Item(2).DisplayName = "Both"
        .ComboBoxItems.Item(2).Switch = "both"

        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        ' The group 2 background sets the view apart from the group 1 items around it.
        .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        .SyntaxPosition = 9
    End With

    With CommandsList.Item(4)
        .Index = 4
        .DisplayName = "Protocol"
        .Switch = "proto="
        ' No AutoQuote on this combo box, unlike the operator and view boxes.
        .InputControlType = InputControlTypeEnum.ComboBox

        ' Seven protocol choices at indexes 0 to 6: ReDim bound 6 with Count 7.
        ReDim .ComboBoxItems.Item(6)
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

        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 10
    End With

    With CommandsList.Item(5)
        .Index = 5
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        ' Marked as the help item with its own background colour, and it alone runs on double
        ' click.
        .IsHelpItem = True
        .SyntaxPosition = 11
    End With

    Return CommandsList
End Function
End Module
