''' <summary>
''' Describes the parameters of netsh routing ip dnsproxy show interface: a required interface name
''' and help. Both slots are filled from their own local items, in the same way as the other
''' end-of-branch lists.
''' </summary>
Module Routing_IP_DNSProxy_Show_Interface

    Function InitializeNetshRoutingIPDNSProxyShowInterfaceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDNSProxyShowInterfaceData


            '      netsh routing ip dnsproxy show interface [name=]<String>
            '        [/format:table|list|dump]
            '      netsh routing ip dnsproxy show interface /?

            .Count = 2
            ' ReDim .Item(1) makes two slots, 0 and 1, matching Count 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DNSProxy Show Interface"

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Group 43 links this name= field to the interface-name fields of dnsproxy set
                ' interface and the dhcprelay interface commands.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 7 is the word after show interface in netsh routing ip dnsproxy show
                ' interface, counting netsh as 1.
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
                .SyntaxPosition = 9
            End With
            .Item(1) = tmpItem2
        End With
    End Function
End Module
