''' <summary>
''' Builds the parameter list for RouterDiscovery add interface: six input fields and a Help entry.
''' Each one is built as its own MyCommandItem in a With block and then stored in its slot.
''' SyntaxPosition rises by one per slot, from 7 for the name to 13 for Help, and each input field
''' sets AutoQuote and ConcatenateTextValueToPrevText. Only the interface name is required.
''' Discovery draws its choices from the shared enable/disable list, and the two intervals, life and
''' level are plain text boxes.
''' </summary>
Module Routing_IP_RouterDiscovery_Add_Interface

    Function InitializeNetshRoutingIPRouterDiscoveryAddInterfaceData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryAddInterface As MyCommandItemCollection


        NetshRoutingIPRouterDiscoveryAddInterface.Count = 7
        ' Count is set first and the array is sized from it, so Count = 7 gives an upper bound of
        ' 6 and slots 0 to 6; changing Count here resizes the array too.
        ReDim NetshRoutingIPRouterDiscoveryAddInterface.Item(NetshRoutingIPRouterDiscoveryAddInterface.Count - 1)
        ' This is False for every parameter list in this document and True for every menu level.
        NetshRoutingIPRouterDiscoveryAddInterface.ExtractDataOfSelectedItemOnly = False
        ' No item in this list has a SubCommandsCollection, which matches marking it as the end of
        ' its branch.
        NetshRoutingIPRouterDiscoveryAddInterface.IsEndOfBranch = True
        NetshRoutingIPRouterDiscoveryAddInterface.ParentName = "Netsh routing IP RouterDiscovery Add Interface"

        NetshRoutingIPRouterDiscoveryAddInterface.CurrentlySelectedItemIndex = -1

        Dim Name As New MyCommandItem
        With Name
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 is the number that every interface-name field in this document uses.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' This is the only field in the list marked required.
            .IsRequired = True
            ' Besides typed text, the name can be picked through the NicName browse dialog type.
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetshRoutingIPRouterDiscoveryAddInterface.Item(0) = Name

        Dim Disc As New MyCommandItem
        With Disc
            .Index = 1
            .DisplayName = "Discovery"
            .Switch = "disc="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' The set interface, set filter and set interface state fields all use the same
            ' enableDisableCombo_ list.
            .ComboBoxItems = enableDisableCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        NetshRoutingIPRouterDiscoveryAddInterface.Item(1) = Disc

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
            ' Positions follow slot order: Name 7, Discovery 8, then 9 through 12 for the four
            ' fields that come after.
            .SyntaxPosition = 9
        End With
        NetshRoutingIPRouterDiscoveryAddInterface.Item(2) = MinInt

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
        NetshRoutingIPRouterDiscoveryAddInterface.Item(3) = MaxInt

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
        NetshRoutingIPRouterDiscoveryAddInterface.Item(4) = Life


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
        NetshRoutingIPRouterDiscoveryAddInterface.Item(5) = Level

        Dim Help As New MyCommandItem
        With Help
            .Index = 6
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Help is the only item here with IsHelpItem and no InputControlType, and its "/?"
            ' switch differs from the "?" used at menu levels.
            .IsHelpItem = True
            ' 13 follows Level's 12.
            .SyntaxPosition = 13
        End With
        NetshRoutingIPRouterDiscoveryAddInterface.Item(6) = Help

        ' Returns the filled list to InitializeNetshRoutingIPRouterDiscoveryAddData, which stores
        ' it under its Interface entry.
        InitializeNetshRoutingIPRouterDiscoveryAddInterfaceData = NetshRoutingIPRouterDiscoveryAddInterface

    End Function

End Module
