''' <summary>
''' Builds the parameter list for deleting an OSPF virtual interface. Two required, auto-quoted text
''' fields identify it: transit area ID at position 7 and virtual neighbor ID at 8, followed by help
''' at 9. The collection ends its branch and does not limit extraction to the selected item.
''' </summary>
Module Routing_IP_OSPF_Delete_VirtInterface

    Public Function InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData() As MyCommandItemCollection

        ' Count 3 with ReDim Item(2) gives slots 0 to 2: two parameters and help.
        InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.Count = 3
        ReDim InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.Item(2)
        InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.CurrentlySelectedItemIndex = -1
        ' ParentName uses the virtif spelling, the same text as the switch of the parent entry
        ' that calls this builder.
        InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.ParentName = "Netsh routing IP OSPF Delete virtif"

        'Transit area ID
        With InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.Item(0)
            .Index = 0
            .DisplayName = "Transit Area ID"
            .Switch = "transareaid="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'Virtual neighbor ID
        With InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.Item(1)
            .Index = 1
            .DisplayName = "Virtual Neighbor ID"
            .Switch = "virtnbrid="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With


        With InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With


        Return InitializeNetshRoutingIPOSPFDeleteVirtInterfaceData


    End Function

End Module
