''' <summary>
''' Describes the parameters of netsh routing ip dnsproxy set interface: the interface name, a mode
''' and help. Mode accepts default as well as enable and disable, so it builds its own three-choice
''' list instead of using the shared enableDisableCombo_ list.
''' </summary>
Module Routing_IP_DNSProxy_Set_Interface

    Function InitializeNetshRoutingIPDNSProxySetInterfaceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDNSProxySetInterfaceData
            '      netsh routing ip dnsproxy set interface [name=]<String> [mode=]enable|disable|default
            '      netsh routing ip dnsproxy set interface /?

            .Count = 3
            ' ReDim .Item(2) creates slots 0 to 2, matching Count 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DNSProxy Set Interface"

            Dim tmpItem As MyCommandItem
            With tmpItem
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Group 43 is shared with the name= fields of the dhcprelay interface commands and
                ' dnsproxy show interface.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tmpItem

            Dim tmpItem2 As MyCommandItem
            With tmpItem2
                .Index = 1
                .DisplayName = "Mode"
                .Switch = "mode="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' Count 3 matches ReDim .ComboBoxItems.Item(2), which makes slots 0 to 2, so
                ' adding a choice means raising both.
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Enable"
                .ComboBoxItems.Item(0).Switch = "enable"
                .ComboBoxItems.Item(1).DisplayName = "Disable"
                .ComboBoxItems.Item(1).Switch = "disable"
                ' Default is the choice that the shared enable/disable list lacks.
                .ComboBoxItems.Item(2).DisplayName = "Default"
                .ComboBoxItems.Item(2).Switch = "default"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Mode takes position 8 after name= at 7, and help follows at 9.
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
