''' <summary>
''' Builds the six entries of one netsh DHCP server setting by writing straight into the shared
''' NetCommandsVirtualListviewTrEE_ tree rather than into a local object. Each assignment and each
''' With block writes out the same path again: ParentIndeX_, then DHCP, Server, Set and DNSconfig.
''' All writes therefore land on one node. The node's count, item array and flags are set first, and
''' only then are the items stored into that array slot by slot, which is the order the code needs.
''' Slots 0 to 4 are inputs (one TextBox, four ComboBoxes) and slot 5 is a help entry.
''' </summary>
Module DHCP_Server_Server_Set_DNSConfig


    ''' <summary>
    ''' Fills the DNSConfig node under the entry at ParentIndeX_. The DHCP, Server and Set levels
    ''' beneath it must already exist. Always returns Nothing, and the six fields are read back from
    ''' NetCommandsVirtualListviewTrEE_.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDNSConfigData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection
        ' VB array sizes are upper bounds: New MyCommandItem(5) {} on the next line makes slots 0
        ' through 5, six in all, which is the count stored here; adding an item means raising both
        ' numbers together.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Count = 6
        ' Assigning a new array discards whatever items the node held before, so a second call
        ' rebuilds the node rather than adding to it.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item = New MyCommandItem(5) {}
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' The node is marked as a branch end, and none of its six items is given a
        ' SubCommandsCollection of its own here.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside slots 0 to 5, so the node starts with no item selected.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The label follows the same "Netsh DHCP Server Set <name>" pattern as the sibling Set
        ' nodes in this document.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.ParentName = "Netsh DHCP Server Set DNSConfig"


        ' Each slot gets a freshly created item before its With block, so the block configures a
        ' new item and never one left from an earlier build.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(0) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(0)
            ' Index repeats the slot number; if items are reordered, each Index must be changed to
            ' match its new slot.
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Target server is the only item in this node placed in a shared-values group, the
            ' same group its counterpart uses in every other Set node in this document.
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions rise with Index but skip 5 and 6: the target server takes 4 and the
            ' remaining items take 7 through 11.
            .SyntaxPosition = 4
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(1) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Dynamic Updates"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Only Dynamic Updates is required; Target server and the three other combo boxes
            ' carry no IsRequired flag.
            .IsRequired = True
            .AutoQuote = True
            ' New MyComboBoxItemStruct(1) {} gives two entries, indices 0 and 1, matching the
            ' Count of 2 set next; the two values must stay in step.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Disable"
            ' The shown label and the Switch string are separate fields: picking "Disable" keeps
            ' "0" and "Enable" keeps "1", and all four combo items in this node use the same 0/1
            ' pairing.
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "1"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(2) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(2)
            .Index = 2
            ' Unlike Dynamic Updates, this combo carries no IsRequired flag.
            .DisplayName = "Lookup Update Type"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "According to Client Request"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Allways update Forward and Reverse Lookups"
            .ComboBoxItems.Item(1).Switch = "1"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(3) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(3)
            .Index = 3
            ' Same two-entry Disable/Enable list as Dynamic Updates, but without IsRequired.
            .DisplayName = "Expired Lease forward lookups"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Disable"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "1"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(4) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(4)
            .Index = 4
            ' Also not flagged required; this is the last input item before the help entry.
            .DisplayName = "Non dynamic Client Update"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Disable"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "1"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(5) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSconfig).SubCommandsCollection.Item(5)
            ' The help entry sets no InputControlType and no AutoQuote, unlike items 0 to 4, and
            ' takes the help background color instead of the group 1 color.
            .Index = 5
            .DisplayName = "Help"
            ' Its Switch is the fixed "/?" text rather than a value chosen by the user.
            .Switch = "/?"
            ' Marked to execute on double click, the only item in this node with that flag.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' At 11 it has the highest SyntaxPosition in the node, one past Non dynamic Client
            ' Update.
            .SyntaxPosition = 11
        End With

        Return Nothing
    End Function

End Module
