''' <summary>
''' Describes the parameters of netsh routing ip dhcprelay show ifconfig, which the Interface config
''' entry of the dhcprelay show menu attaches: an interface index, an optional refresh rate and
''' help. The layout is the same as in the ifbinding and ifstats lists, with three slots filled one
''' local item at a time.
''' </summary>
Module Routing_IP_DHCPRelay_Show_InterfaceConfig

    Function InitializeNetshRoutingIPDHCPRelayShowInterfaceConfigData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayShowInterfaceConfigData

            '     netsh routing ip dhcprelay show ifconfig index=<Integer> [[rr=]<Integer>]
            '        [/format:table|list|dump]
            '      netsh routing ip dhcprelay show ifconfig /?

            .Count = 3
            ' ReDim .Item(2) creates three slots, 0 to 2, for Count 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DHCPRelay Show InterfaceConfig"

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 0
                .DisplayName = "Index"
                ' This entry takes a numeric index=, not an interface name, so it carries no
                ' browse dialog or shared group.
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
                ' Position 8 follows index= at 7, and help sits at 9.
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
