''' <summary>
''' Builds the parameter list for RouterDiscovery show interface: an interface-name field and a Help
''' entry. Unlike the add, set and delete interface lists, the name here is not marked required.
''' </summary>
Module Routing_IP_RouterDiscovery_Show_Interface

    Function InitializeNetshRoutingIPRouterDiscoveryShowInterfaceData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryShowInterface As MyCommandItemCollection


        NetshRoutingIPRouterDiscoveryShowInterface.Count = 2
        ' Count = 2 gives an upper bound of 1, so slots 0 and 1.
        ReDim NetshRoutingIPRouterDiscoveryShowInterface.Item(NetshRoutingIPRouterDiscoveryShowInterface.Count - 1)
        NetshRoutingIPRouterDiscoveryShowInterface.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPRouterDiscoveryShowInterface.IsEndOfBranch = True
        NetshRoutingIPRouterDiscoveryShowInterface.ParentName = "Netsh routing IP RouterDiscovery Show Interface"

        ' -1 means no field starts selected.
        NetshRoutingIPRouterDiscoveryShowInterface.CurrentlySelectedItemIndex = -1

        Dim Name As New MyCommandItem
        With Name
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 matches the other interface-name fields in this document.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            ' Besides typed text, the name can be picked through the NicName browse dialog type.
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetshRoutingIPRouterDiscoveryShowInterface.Item(0) = Name

        Dim Help As New MyCommandItem
        With Help
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help sits at 9 while Name is at 7, so position 8 is unused in this list.
            .SyntaxPosition = 9
        End With
        NetshRoutingIPRouterDiscoveryShowInterface.Item(1) = Help

        InitializeNetshRoutingIPRouterDiscoveryShowInterfaceData = NetshRoutingIPRouterDiscoveryShowInterface

    End Function

End Module
