''' <summary>
''' Builds the parameter list for deleting an OSPF neighbor: three required text fields for
''' interface name, address and neighbor address, followed by a help item. The collection marks
''' itself as the end of a branch. Unlike the parent delete collection, it does not restrict
''' extraction to the selected item. The fields take syntax positions 7, 8 and 9, and help takes 11.
''' </summary>
Module Routing_IP_OSPF_Delete_Neighbor

    Public Function InitializeNetshRoutingIPOSPFDeleteNeighborData() As MyCommandItemCollection

        ' Count 4 must match ReDim Item(3), which yields slots 0 to 3: three fields plus help.
        InitializeNetshRoutingIPOSPFDeleteNeighborData.Count = 4
        ReDim InitializeNetshRoutingIPOSPFDeleteNeighborData.Item(3)
        InitializeNetshRoutingIPOSPFDeleteNeighborData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFDeleteNeighborData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFDeleteNeighborData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFDeleteNeighborData.ParentName = "Netsh routing IP OSPF Delete Neighbor"


        'Interface
        With InitializeNetshRoutingIPOSPFDeleteNeighborData.Item(0)
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Only this field sets SharedValuesGroupIndex, and it is also the only one given the
            ' NicName browse dialog type.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            ' All three fields are required and auto-quoted; the help item is neither.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'Addr
        With InitializeNetshRoutingIPOSPFDeleteNeighborData.Item(1)
            .Index = 1
            .DisplayName = "Address"
            .Switch = "addr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        'nbraddr
        With InitializeNetshRoutingIPOSPFDeleteNeighborData.Item(2)
            .Index = 2
            .DisplayName = "Neighbor Address"
            .Switch = "nbraddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With


        'Help
        With InitializeNetshRoutingIPOSPFDeleteNeighborData.Item(3)
            .Index = 3
            .DisplayName = "Help"
            ' The help item uses the /? switch, the help background colour and IsHelpItem, the
            ' same pattern every child builder in these modules follows.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

        Return InitializeNetshRoutingIPOSPFDeleteNeighborData


    End Function

End Module
