''' <summary>
''' Builds the five credential entries of a netsh DHCP server setting inside the shared
''' NetCommandsVirtualListviewTrEE_ tree. Each assignment and With block re-resolves ParentIndeX_,
''' then DHCP, Server, Set and DNSCredentials. The node flags and a five-slot item array are set
''' before any item is stored, because the items go into that array. Slots 0 to 3 are text inputs
''' (target server, user name, domain, password) and slot 4 is the help entry.
''' </summary>
Module DHCP_Server_Server_Set_DNSCredentials


    ''' <summary>
    ''' Fills the DNSCredentials node under the entry at ParentIndeX_. The DHCP, Server and Set
    ''' levels beneath it must already exist. The function always returns Nothing, and the fields
    ''' live in NetCommandsVirtualListviewTrEE_.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetDNSCredentialsData(ByVal ParentIndeX_ As Integer) As MyCommandItemCollection
        ' New MyCommandItem(4) {} below yields slots 0 to 4, five items, matching this Count;
        ' change both if an item is added.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Count = 5
        ' Replacing the array drops any items from an earlier call.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item = New MyCommandItem(4) {}
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside 0 to 4, so no item starts selected.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.ParentName = "Netsh DHCP Server Set DNSCredentials"


        ' A new item is created in each slot before the With block configures it.
        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(0) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Shares the target-server group with item 0 of each sibling Set node in this
            ' document; it is the only grouped item here.
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Target server sits at position 4 and the credential fields follow at 7, 8 and 9; no
            ' item in this node uses 5 or 6.
            .SyntaxPosition = 4
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(1) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(1)
            ' Every Index in this node equals its slot number.
            .Index = 1
            .DisplayName = "User Name"
            ' All four non-help items use a TextBox; this node has no combo box.
            .InputControlType = InputControlTypeEnum.TextBox
            ' User Name, Domain and Password are all required, while Target server is not.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(2) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Domain"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(3) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Password"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            ' Password is the only item here with IsPassword set; otherwise it is a required,
            ' auto-quoted TextBox like User Name and Domain.
            .IsPassword = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(4) = New MyCommandItem()
        With NetCommandsVirtualListviewTrEE_.Item(ParentIndeX_).SubCommandsCollection.Item(EnumNetsh.DHCP).SubCommandsCollection.Item(EnumNetshDHCP.Server).SubCommandsCollection.Item(EnumNetshDHCPServer.Set).SubCommandsCollection.Item(EnumNetshDHCPServerSet.DNSCredentials).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Help"
            ' The help entry's Switch is the fixed "/?" text; it sets no InputControlType and no
            ' AutoQuote.
            .Switch = "/?"
            ' Runs on double click, the only item in this node with that flag.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Position 10 is one past Password's 9, the highest in the node.
            .SyntaxPosition = 10
        End With

        Return Nothing
    End Function

End Module
