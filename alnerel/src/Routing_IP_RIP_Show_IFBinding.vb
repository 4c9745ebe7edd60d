''' <summary>
''' Defines the entries of the RIP show interface binding command: an interface index, a refresh
''' rate and help. The show menu stores this end-of-branch collection as the children of its binding
''' entry. Apart from ParentName, its layout matches the interface stats and neighbor collections
''' field for field, so a change meant for all three must be made in each.
''' </summary>
Module Routing_IP_RIP_Show_IFBinding

    Public Function InitializeNetshRoutingIPRIPShowIFBindingData() As MyCommandItemCollection

        ' Count 3 matches ReDim Item(2), slots 0 to 2.
        Initializenetshroutingipripshowifbindingdata.Count = 3
        ReDim Initializenetshroutingipripshowifbindingdata.Item(2)
        Initializenetshroutingipripshowifbindingdata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripshowifbindingdata.IsEndOfBranch = True
        Initializenetshroutingipripshowifbindingdata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowifbindingdata.ParentName = "Netsh routing IP RIP Show IFBinding"

        Initializenetshroutingipripshowifbindingdata.Item(0).Index = 0
        Initializenetshroutingipripshowifbindingdata.Item(0).DisplayName = "Index"
        ' The index is entered as free text; unlike the name fields elsewhere it has no browse
        ' dialog and no shared values group.
        Initializenetshroutingipripshowifbindingdata.Item(0).Switch = "index="
        Initializenetshroutingipripshowifbindingdata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowifbindingdata.Item(0).AutoQuote = True
        Initializenetshroutingipripshowifbindingdata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowifbindingdata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowifbindingdata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripshowifbindingdata.Item(1).Index = 1
        Initializenetshroutingipripshowifbindingdata.Item(1).DisplayName = "Refresh Rate"
        ' Refresh rate follows at position 8, so the syntax order is index, then rate, then help
        ' at 9.
        Initializenetshroutingipripshowifbindingdata.Item(1).Switch = "rr="
        Initializenetshroutingipripshowifbindingdata.Item(1).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowifbindingdata.Item(1).AutoQuote = True
        Initializenetshroutingipripshowifbindingdata.Item(1).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowifbindingdata.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowifbindingdata.Item(1).SyntaxPosition = 8

        Initializenetshroutingipripshowifbindingdata.Item(2).Index = 2
        Initializenetshroutingipripshowifbindingdata.Item(2).DisplayName = "Help"
        Initializenetshroutingipripshowifbindingdata.Item(2).Switch = "/?"
        Initializenetshroutingipripshowifbindingdata.Item(2).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowifbindingdata.Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripshowifbindingdata.Item(2).IsHelpItem = True
        ' Help at 9 comes directly after the rate at 8 in this collection.
        Initializenetshroutingipripshowifbindingdata.Item(2).SyntaxPosition = 9

        Return Initializenetshroutingipripshowifbindingdata

    End Function

End Module
