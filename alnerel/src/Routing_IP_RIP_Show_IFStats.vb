''' <summary>
''' Defines the entries of the RIP show interface stats command: an interface index, a refresh rate
''' and help. The show menu stores this end-of-branch collection as the children of its interface
''' stats entry. Apart from ParentName it is built exactly like the binding and neighbor
''' collections, so edits meant for all three must be repeated in each.
''' </summary>
Module Routing_IP_RIP_Show_IFStats

    Public Function InitializeNetshRoutingIPRIPShowIFStatsData() As MyCommandItemCollection

        ' Count 3 and ReDim Item(2) must agree: slots 0 to 2.
        Initializenetshroutingipripshowifstatsdata.Count = 3
        ReDim Initializenetshroutingipripshowifstatsdata.Item(2)
        Initializenetshroutingipripshowifstatsdata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripshowifstatsdata.IsEndOfBranch = True
        Initializenetshroutingipripshowifstatsdata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowifstatsdata.ParentName = "Netsh routing IP RIP Show IFStats"

        Initializenetshroutingipripshowifstatsdata.Item(0).Index = 0
        Initializenetshroutingipripshowifstatsdata.Item(0).DisplayName = "Index"
        ' Free-text index with no browse dialog and no shared values group.
        Initializenetshroutingipripshowifstatsdata.Item(0).Switch = "index="
        Initializenetshroutingipripshowifstatsdata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowifstatsdata.Item(0).AutoQuote = True
        Initializenetshroutingipripshowifstatsdata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowifstatsdata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowifstatsdata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripshowifstatsdata.Item(1).Index = 1
        Initializenetshroutingipripshowifstatsdata.Item(1).DisplayName = "Refresh Rate"
        ' The refresh rate takes position 8, right after the index at 7.
        Initializenetshroutingipripshowifstatsdata.Item(1).Switch = "rr="
        Initializenetshroutingipripshowifstatsdata.Item(1).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowifstatsdata.Item(1).AutoQuote = True
        Initializenetshroutingipripshowifstatsdata.Item(1).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowifstatsdata.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowifstatsdata.Item(1).SyntaxPosition = 8

        Initializenetshroutingipripshowifstatsdata.Item(2).Index = 2
        Initializenetshroutingipripshowifstatsdata.Item(2).DisplayName = "Help"
        Initializenetshroutingipripshowifstatsdata.Item(2).Switch = "/?"
        Initializenetshroutingipripshowifstatsdata.Item(2).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowifstatsdata.Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripshowifstatsdata.Item(2).IsHelpItem = True
        ' Help ends the collection at position 9, the same help position used by the other show
        ' collections.
        Initializenetshroutingipripshowifstatsdata.Item(2).SyntaxPosition = 9

        Return Initializenetshroutingipripshowifstatsdata

    End Function

End Module
