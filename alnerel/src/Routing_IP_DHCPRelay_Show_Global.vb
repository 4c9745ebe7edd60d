''' <summary>
''' Describes the parameters of netsh routing ip dhcprelay show global: an optional refresh rate
''' (rr=) and help. It is an end-of-branch parameter list, built like the other show lists, with one
''' local item filled per slot.
''' </summary>
Module Routing_IP_DHCPRelay_Show_Global

    Function InitializeNetshRoutingIPDHCPRelayShowGlobalData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayShowGlobalData
            '      netsh routing ip dhcprelay show global [[rr=]<Integer>]
            '      netsh routing ip dhcprelay show global /?

            .Count = 2
            ' ReDim .Item(1) makes two slots, 0 and 1, matching Count 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DHCPRelay Show Global"

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 0
                .DisplayName = "Refresh Rate"
                ' rr= is bracketed as optional in the syntax comment and is not marked IsRequired.
                .Switch = "rr="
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
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(1) = tmpItem2
        End With
    End Function
End Module
