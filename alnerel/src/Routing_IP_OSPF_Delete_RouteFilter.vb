''' <summary>
''' Builds the parameter list for deleting an OSPF route filter: a required filter IP at position 7
''' and a required filter mask at 8, then help at 9. Count 3 matches ReDim Item(2). The collection
''' ends its branch and does not limit extraction to the selected item.
''' </summary>
Module Routing_IP_OSPF_Delete_RouteFilter

    Public Function InitializeNetshRoutingIPOSPFDeleteRouteFilterData() As MyCommandItemCollection

        InitializeNetshRoutingIPOSPFDeleteRouteFilterData.Count = 3
        ReDim InitializeNetshRoutingIPOSPFDeleteRouteFilterData.Item(2)
        InitializeNetshRoutingIPOSPFDeleteRouteFilterData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFDeleteRouteFilterData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFDeleteRouteFilterData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFDeleteRouteFilterData.ParentName = "Netsh routing IP OSPF Delete RouteFilter"

        'Filter
        With InitializeNetshRoutingIPOSPFDeleteRouteFilterData.Item(0)
            .Index = 0
            .DisplayName = "Filter IP"
            .Switch = "filter="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'Filter mask
        With InitializeNetshRoutingIPOSPFDeleteRouteFilterData.Item(1)
            .Index = 1
            .DisplayName = "Filter Mask"
            ' As in the range builder, the mask has no Switch of its own and does not set
            ' ConcatenateTextValueToPrevText, while the IP field before it sets both.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        ' Help stays in the last slot; inserting a parameter means raising Count, the ReDim bound
        ' and this Index together.
        With InitializeNetshRoutingIPOSPFDeleteRouteFilterData.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With


        Return InitializeNetshRoutingIPOSPFDeleteRouteFilterData


    End Function

End Module
