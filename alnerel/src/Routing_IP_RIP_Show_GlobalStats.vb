''' <summary>
''' Lists the entries of the RIP show global stats command, a refresh-rate text field and help, in
''' an end-of-branch collection that the show menu stores as the children of its global stats entry.
''' </summary>
Module Routing_IP_RIP_Show_GlobalStats

    Public Function InitializeNetshRoutingIPRIPShowGlobalStatsData() As MyCommandItemCollection

        ' Count 2 and ReDim Item(1) must agree: slots 0 and 1.
        Initializenetshroutingipripshowglobalstatsdata.Count = 2
        ReDim Initializenetshroutingipripshowglobalstatsdata.Item(1)
        Initializenetshroutingipripshowglobalstatsdata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripshowglobalstatsdata.IsEndOfBranch = True
        Initializenetshroutingipripshowglobalstatsdata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowglobalstatsdata.ParentName = "Netsh routing IP RIP Show GlobalStats"

        Initializenetshroutingipripshowglobalstatsdata.Item(0).Index = 0
        Initializenetshroutingipripshowglobalstatsdata.Item(0).DisplayName = "Refresh Rate"
        ' 'rr=' is a plain text box with no list, and nothing in this collection limits what may
        ' be typed.
        Initializenetshroutingipripshowglobalstatsdata.Item(0).Switch = "rr="
        Initializenetshroutingipripshowglobalstatsdata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowglobalstatsdata.Item(0).AutoQuote = True
        Initializenetshroutingipripshowglobalstatsdata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowglobalstatsdata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 directly follows the parent menu entries at 6.
        Initializenetshroutingipripshowglobalstatsdata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripshowglobalstatsdata.Item(1).Index = 1
        Initializenetshroutingipripshowglobalstatsdata.Item(1).DisplayName = "Help"
        Initializenetshroutingipripshowglobalstatsdata.Item(1).Switch = "/?"
        Initializenetshroutingipripshowglobalstatsdata.Item(1).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowglobalstatsdata.Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripshowglobalstatsdata.Item(1).IsHelpItem = True
        ' Help at 9 leaves position 8 unused, matching the help position in the other show
        ' collections.
        Initializenetshroutingipripshowglobalstatsdata.Item(1).SyntaxPosition = 9

        Return Initializenetshroutingipripshowglobalstatsdata

    End Function

End Module
