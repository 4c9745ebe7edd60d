''' <summary>
''' Builds the parameter list for RouterDiscovery delete interface. It holds only a required
''' interface-name field and a Help entry, each built in a With block and stored by slot. It is
''' returned to the Delete level.
''' </summary>
Module Routing_IP_RouterDiscovery_Delete_Interface

    Function InitializeNetshRoutingIPRouterDiscoveryDeleteInterfaceData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryDeleteInterface As MyCommandItemCollection


        NetshRoutingIPRouterDiscoveryDeleteInterface.Count = 2
        ' Count = 2 sizes the array to upper bound 1, giving slots 0 and 1.
        ReDim NetshRoutingIPRouterDiscoveryDeleteInterface.Item(NetshRoutingIPRouterDiscoveryDeleteInterface.Count - 1)
        NetshRoutingIPRouterDiscoveryDeleteInterface.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPRouterDiscoveryDeleteInterface.IsEndOfBranch = True
        NetshRoutingIPRouterDiscoveryDeleteInterface.ParentName = "Netsh routing IP RouterDiscovery Delete Interface"

        NetshRoutingIPRouterDiscoveryDeleteInterface.CurrentlySelectedItemIndex = -1

        Dim Name As New MyCommandItem
        With Name
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' This is the same group 43 used by the name fields of the add, set and show interface
            ' lists.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            ' The name is required here, while the show interface list leaves it optional.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetshRoutingIPRouterDiscoveryDeleteInterface.Item(0) = Name

        Dim Help As New MyCommandItem
        With Help
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes position 9 while Name has 7, so no item in this list uses 8.
            .SyntaxPosition = 9
        End With
        NetshRoutingIPRouterDiscoveryDeleteInterface.Item(1) = Help

        InitializeNetshRoutingIPRouterDiscoveryDeleteInterfaceData = NetshRoutingIPRouterDiscoveryDeleteInterface

    End Function

End Module
