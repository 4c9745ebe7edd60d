''' <summary>
''' Describes the parameters of netsh routing ip dhcprelay show interface: the interface name, an
''' optional refresh rate and help. The Interface entry of the dhcprelay show menu calls this
''' function while that menu is being built.
''' </summary>
Module Routing_IP_DHCPRelay_Show_Interface

    Function InitializeNetshRoutingIPDHCPRelayShowInterfaceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayShowInterfaceData
            '      netsh routing ip dhcprelay show interface [name=]<String> [[rr=]<Integer>]
            '      netsh routing ip dhcprelay show interface /?

            .Count = 3
            ' Three entries, at indices 0 to 2, so Count is 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DHCPRelay Show Interface"

            Dim tmpItem As MyCommandItem

            With tmpItem
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' This uses the same group 43 and the same NicName browse type as the other name=
                ' fields.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                ' Only the name is marked required; rr= is bracketed as optional in the syntax
                ' comment.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Positions 7, 8 and 9 follow the words netsh routing ip dhcprelay show interface,
                ' which occupy positions 1 to 6.
                .SyntaxPosition = 7
            End With
            .Item(0) = tmpItem

            Dim tmpItem2 As MyCommandItem

            With tmpItem2
                .Index = 1
                .DisplayName = "Refresh Rate"
                ' Unlike the refresh-rate fields in the other show lists, this one does not set
                ' AutoQuote.
                .Switch = "rr="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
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
