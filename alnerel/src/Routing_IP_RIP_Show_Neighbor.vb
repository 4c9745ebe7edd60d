''' <summary>
''' Defines the entries of the RIP show neighbor command: an index, a refresh rate and help. The
''' show menu stores this end-of-branch collection as the children of its neighbor entry. Apart from
''' ParentName it matches the binding and interface stats collections field for field, so any shared
''' change must be repeated in all three.
''' </summary>
Module Routing_IP_RIP_Show_Neighbor

    Public Function InitializeNetshRoutingIPRIPShowNeighborData() As MyCommandItemCollection

        ' Count 3 goes with ReDim Item(2), giving slots 0 to 2.
        Initializenetshroutingipripshowneighbordata.Count = 3
        ReDim Initializenetshroutingipripshowneighbordata.Item(2)
        Initializenetshroutingipripshowneighbordata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripshowneighbordata.IsEndOfBranch = True
        Initializenetshroutingipripshowneighbordata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowneighbordata.ParentName = "Netsh routing IP RIP Show Neighbor"

        Initializenetshroutingipripshowneighbordata.Item(0).Index = 0
        Initializenetshroutingipripshowneighbordata.Item(0).DisplayName = "Index"
        ' The index is free text, with no browse dialog and no shared values group.
        Initializenetshroutingipripshowneighbordata.Item(0).Switch = "index="
        Initializenetshroutingipripshowneighbordata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowneighbordata.Item(0).AutoQuote = True
        Initializenetshroutingipripshowneighbordata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowneighbordata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowneighbordata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripshowneighbordata.Item(1).Index = 1
        Initializenetshroutingipripshowneighbordata.Item(1).DisplayName = "Refresh Rate"
        ' Refresh rate at position 8 follows the index at 7.
        Initializenetshroutingipripshowneighbordata.Item(1).Switch = "rr="
        Initializenetshroutingipripshowneighbordata.Item(1).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowneighbordata.Item(1).AutoQuote = True
        Initializenetshroutingipripshowneighbordata.Item(1).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowneighbordata.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowneighbordata.Item(1).SyntaxPosition = 8

        Initializenetshroutingipripshowneighbordata.Item(2).Index = 2
        Initializenetshroutingipripshowneighbordata.Item(2).DisplayName = "Help"
        Initializenetshroutingipripshowneighbordata.Item(2).Switch = "/?"
        Initializenetshroutingipripshowneighbordata.Item(2).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowneighbordata.Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripshowneighbordata.Item(2).IsHelpItem = True
        ' Help closes the collection at 9, right after the rate at 8.
        Initializenetshroutingipripshowneighbordata.Item(2).SyntaxPosition = 9

        Return Initializenetshroutingipripshowneighbordata

    End Function

End Module
