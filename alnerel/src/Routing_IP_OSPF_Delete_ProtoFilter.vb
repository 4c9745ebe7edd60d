''' <summary>
''' Builds the parameter list for deleting an OSPF protocol filter: one required combo box choosing
''' the filter, plus a help item. The combo holds six fixed entries, each pairing a display label
''' with a lowercase switch value, such as RIP with rip. The collection ends its branch and does not
''' limit extraction to the selected item.
''' </summary>
Module Routing_IP_OSPF_Delete_ProtoFilter

    Public Function InitializeNetshRoutingIPOSPFDeleteProtoFilterData() As MyCommandItemCollection

        InitializeNetshRoutingIPOSPFDeleteProtoFilterData.Count = 2
        ReDim InitializeNetshRoutingIPOSPFDeleteProtoFilterData.Item(1)
        InitializeNetshRoutingIPOSPFDeleteProtoFilterData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFDeleteProtoFilterData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFDeleteProtoFilterData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFDeleteProtoFilterData.ParentName = "Netsh routing IP OSPF Delete ProtoFilter"

        'Filter
        With InitializeNetshRoutingIPOSPFDeleteProtoFilterData.Item(0)
            .Index = 0
            .DisplayName = "Filter"
            .Switch = "filter="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .IsRequired = True
            ' Count 6 with ReDim Item(5) yields entries 0 to 5. Adding a choice means raising both
            ' numbers, or Count and the array length are off by one.
            .ComboBoxItems.Count = 6
            ReDim .ComboBoxItems.Item(5)
            ' DisplayName holds the label and Switch holds the lowercase token for the same
            ' choice; for example, NonDOD pairs with nondod.
            .ComboBoxItems.Item(0).DisplayName = "AutoStatic"
            .ComboBoxItems.Item(0).Switch = "autostatic"
            .ComboBoxItems.Item(1).DisplayName = "Local"
            .ComboBoxItems.Item(1).Switch = "local"
            .ComboBoxItems.Item(2).DisplayName = "RIP"
            .ComboBoxItems.Item(2).Switch = "rip"
            .ComboBoxItems.Item(3).DisplayName = "SNMP"
            .ComboBoxItems.Item(3).Switch = "snmp"
            .ComboBoxItems.Item(4).DisplayName = "NonDOD"
            .ComboBoxItems.Item(4).Switch = "nondod"
            .ComboBoxItems.Item(5).DisplayName = "Static"
            .ComboBoxItems.Item(5).Switch = "static"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7 for the filter and 8 for help continue from the parent entry's position
            ' 6.
            .SyntaxPosition = 7
        End With

        With InitializeNetshRoutingIPOSPFDeleteProtoFilterData.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With


        Return InitializeNetshRoutingIPOSPFDeleteProtoFilterData


    End Function

End Module
