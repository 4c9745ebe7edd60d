''' <summary>
''' Builds the parameter list for deleting an OSPF area range: required text fields for area ID,
''' range IP address and range mask, then help, at syntax positions 7 to 10. The collection ends its
''' branch and does not limit extraction to the selected item. Count 4 matches ReDim Item(3), giving
''' slots 0 to 3.
''' </summary>
Module Routing_IP_OSPF_Delete_Range

    Public Function InitializeNetshRoutingIPOSPFDeleteRangeData() As MyCommandItemCollection

        InitializeNetshRoutingIPOSPFDeleteRangeData.Count = 4
        ReDim InitializeNetshRoutingIPOSPFDeleteRangeData.Item(3)
        InitializeNetshRoutingIPOSPFDeleteRangeData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFDeleteRangeData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFDeleteRangeData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPOSPFDeleteRangeData.ParentName = "Netsh routing IP OSPF Delete Range"


        'Area ID
        With InitializeNetshRoutingIPOSPFDeleteRangeData.Item(0)
            .Index = 0
            .DisplayName = "Area ID"
            .Switch = "areaid="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        'Range IP Address
        With InitializeNetshRoutingIPOSPFDeleteRangeData.Item(1)
            .Index = 1
            .DisplayName = "Range IP Address"
            .Switch = "range="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Unlike the area ID before it, this field does not set AutoQuote.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With


        'Range mask
        With InitializeNetshRoutingIPOSPFDeleteRangeData.Item(2)
            .Index = 2
            .DisplayName = "Range Mask"
            ' The mask sets no Switch and no ConcatenateTextValueToPrevText, making it the only
            ' field here without a name= prefix. It sits at position 9, straight after the range
            ' address at 8.
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With


        ' If a parameter is inserted before help, raise Count, the ReDim bound and this item's
        ' Index together.
        With InitializeNetshRoutingIPOSPFDeleteRangeData.Item(3)
            .Index = 3
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 10
        End With


        Return InitializeNetshRoutingIPOSPFDeleteRangeData


    End Function

End Module
