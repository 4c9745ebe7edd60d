''' <summary>
''' Builds the parameter list for RouterDiscovery set interface, with the same six fields and Help
''' as the add interface list. Each item is built in a With block and then stored in its slot.
''' SyntaxPosition runs from 7 to 13 in slot order, and each input field sets AutoQuote and
''' ConcatenateTextValueToPrevText. The name is the only required field, Discovery uses the shared
''' enable/disable choices, and the two intervals, life and level are free-text boxes.
''' </summary>
Module Routing_IP_RouterDiscovery_Set_Interface

    Function InitializeNetshRoutingIPRouterDiscoverySetInterfaceData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoverySetInterface As MyCommandItemCollection


        NetshRoutingIPRouterDiscoverySetInterface.Count = 7
        ' Because Count = 7 is set first, ReDim to Count - 1 gives an upper bound of 6 and slots 0
        ' to 6; keep each Item(n) assignment below Count.
        ReDim NetshRoutingIPRouterDiscoverySetInterface.Item(NetshRoutingIPRouterDiscoverySetInterface.Count - 1)
        ' False here, as in each parameter list in this document.
        NetshRoutingIPRouterDiscoverySetInterface.ExtractDataOfSelectedItemOnly = False
        ' No item below has a SubCommandsCollection, which fits marking this list as the end of
        ' its branch.
        NetshRoutingIPRouterDiscoverySetInterface.IsEndOfBranch = True
        NetshRoutingIPRouterDiscoverySetInterface.ParentName = "Netsh routing IP RouterDiscovery Set Interface"

        NetshRoutingIPRouterDiscoverySetInterface.CurrentlySelectedItemIndex = -1

        Dim Name As New MyCommandItem
        With Name
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 is shared with every other interface-name field in this document.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            ' This is the only field in this list marked required.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(0) = Name

        Dim Disc As New MyCommandItem
        With Disc
            .Index = 1
            .DisplayName = "Discovery"
            .Switch = "disc="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' These are the same enableDisableCombo_ choices used by add interface Discovery, set
            ' filter Fragment Checking and set interface State.
            .ComboBoxItems = enableDisableCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(1) = Disc

        Dim MinInt As New MyCommandItem
        With MinInt
            .Index = 2
            .DisplayName = "Minimum Interval"
            .Switch = "minint="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            ' Minimum Interval, Maximum Interval, Life and Level use colour group 3, while Name
            ' and Discovery use group 1.
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Positions rise by one per slot: Name 7, Discovery 8, Minimum Interval 9, and so on
            ' to Level at 12.
            .SyntaxPosition = 9
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(2) = MinInt

        Dim MaxInt As New MyCommandItem
        With MaxInt
            .Index = 3
            .DisplayName = "Maximum Interval"
            .Switch = "maxint="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(3) = MaxInt

        Dim Life As New MyCommandItem
        With Life
            .Index = 4
            .DisplayName = "Life"
            .Switch = "life="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(4) = Life

        Dim Level As New MyCommandItem
        With Level
            .Index = 5
            .DisplayName = "Level"
            .Switch = "level="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(5) = Level

        Dim Help As New MyCommandItem
        With Help
            .Index = 6
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            ' IsHelpItem and ExecuteOnDBLClick are set only on Help, which has no
            ' InputControlType.
            .IsHelpItem = True
            ' 13 follows Level's 12.
            .SyntaxPosition = 13
        End With
        NetshRoutingIPRouterDiscoverySetInterface.Item(6) = Help

        ' Returns the list to InitializeNetshRoutingIPRouterDiscoverySetData for its Interface
        ' entry.
        InitializeNetshRoutingIPRouterDiscoverySetInterfaceData = NetshRoutingIPRouterDiscoverySetInterface

    End Function

End Module
