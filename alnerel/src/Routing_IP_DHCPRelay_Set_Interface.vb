''' <summary>
''' Describes the parameters of netsh routing ip dhcprelay set interface, which ends its branch:
''' interface name, relay mode, maximum hop, minimum seconds and help. Each entry is filled through
''' a With block on its own local MyCommandItem and then assigned to its array slot, so Index,
''' Switch and SyntaxPosition must be kept in step with the slot by hand. Name and relay mode are
''' the entries marked required, which matches the syntax comment, where only their keywords are
''' bracketed.
''' </summary>
Module Routing_IP_DHCPRelay_Set_Interface

    Function InitializeNetshRoutingIPDHCPRelaySetInterfaceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelaySetInterfaceData
            '      netsh routing ip dhcprelay set interface [name=]<String> [relaymode=]enable|disable 
            '              [[maxhop=]<Integer>] [[minsecs=]<Integer>]
            '      netsh routing ip dhcprelay set interface /?

            .Count = 5
            ' ReDim .Item(4) makes five slots, 0 to 4, matching Count 5.
            ReDim .Item(4)
            ' This is False here and in the other parameter lists marked IsEndOfBranch, and True
            ' in the menu collections.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DHCPRelay Set Interface"

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Group 43 is shared with the name= entries of the other interface commands in
                ' these files; changing it here would separate this field from them.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Parameter positions run from 7 to 10 in syntax order after netsh routing ip
                ' dhcprelay set interface, with help at 11.
                .SyntaxPosition = 7
            End With
            .Item(0) = tmpItem

            Dim tmpItem2 As MyCommandItem

            With tmpItem2
                .Index = 1
                .DisplayName = "Relay Mode"
                .Switch = "relaymode="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' enableDisableCombo_ also supplies the choices for the dnsproxy dnsmode and
                ' winsmode fields, so changing its definition affects all of them.
                .ComboBoxItems = enableDisableCombo_
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = tmpItem2

            Dim tmpItem3 As MyCommandItem

            With tmpItem3
                .Index = 2
                .DisplayName = "Maximum Hop"
                .Switch = "maxhop="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = tmpItem3

            Dim tmpItem4 As MyCommandItem

            With tmpItem4
                .Index = 3
                .DisplayName = "Minimum Seconds"
                .Switch = "minsecs="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = tmpItem4

            Dim tmpItem5 As MyCommandItem

            With tmpItem5
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With
            .Item(4) = tmpItem5
        End With
    End Function
End Module
