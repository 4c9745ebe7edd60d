''' <summary>
''' Describes the parameters of netsh routing ip dhcprelay show ifstats, which the Interface stats
''' entry of the dhcprelay show menu attaches: an interface index, an optional refresh rate and
''' help. The list mirrors the ifconfig and ifbinding lists, so a change to one of the three usually
''' belongs in all of them.
''' </summary>
Module Routing_IP_DHCPRelay_Show_InterfaceStats

    Function InitializeNetshRoutingIPDHCPRelayShowInterfaceStatsData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayShowInterfaceStatsData

            '        netsh routing ip dhcprelay show ifstats index=<Integer> [[rr=]<Integer>]
            '        [/format:table|list|dump]
            '      netsh routing ip dhcprelay show ifstats /?

            .Count = 3
            ' ReDim .Item(2) yields indices 0 to 2, three slots, matching Count.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DHCPRelay Show InterfaceStats"

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 0
                .DisplayName = "Index"
                ' The interface is chosen by index= number rather than by name=, so there is no
                ' NIC browse dialog here.
                .Switch = "index="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tmpItem

            Dim tmpItem2 As MyCommandItem

            With tmpItem2
                .Index = 1
                .DisplayName = "Refresh Rate"
                .Switch = "rr="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' rr= takes position 8, right after index= at 7, with help at 9.
                .SyntaxPosition = 8
            End With
            .Item(1) = tmpItem2

            Dim tmpItem3 As MyCommandItem

            With tmpItem3
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
            .Item(2) = tmpItem3
        End With
    End Function
End Module
