''' <summary>
''' Builds the top-level RPC menu of seven entries with a fixed array size, count and syntax
''' position, rather than the counter-driven pattern of the nested builders. Add, delete and filter
''' open nested builders, while dump, reset, show and help run on double-click.
''' </summary>
Module RPC

Public Function InitializeNetshRPCData() As alnerel.MyCommandItemCollection
    With InitializeNetshRPCData
        ' ReDim .Item(6) makes slots 0 to 6, matching Count 7 and the Index values set by hand.
        ' Adding an entry means changing all three.
        ReDim .Item(6)
        .Count = 7
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1
        .ParentName = "Netsh RPC"
        With .Item(0)
            .DisplayName = "Add"
            .FullName = "Create an Add list of subnets"
            .Switch = "add"
            ' All entries sit at position 3, one past the two words of ParentName.
            .SyntaxPosition = 3
            .Index = 0

            .SubCommandsCollection = RPC_Add_Subnet.InitializeNetshRPCAddSubnetData()
        End With

        With .Item(1)
            .DisplayName = "Delete"
            .FullName = "Create a Delete list of subnets"
            .Switch = "delete"
            .SyntaxPosition = 3
            .Index = 1

            .SubCommandsCollection = RPC_Delete.InitializeNetshRPCDeleteData()
        End With

        With .Item(2)
            .DisplayName = "Dump"
            .FullName = "Display Configuration Script"
            .Switch = "dump"
            .SyntaxPosition = 3
            .Index = 2
            .ExecuteOnDBLClick = True
            .IsLeaf = True
        End With

        With .Item(3)
            .DisplayName = "Reset"
            .FullName = "Reset the selective binding settings to 'none'"
            .Switch = "reset"
            .SyntaxPosition = 3
            .Index = 3
            .ExecuteOnDBLClick = True
            .IsLeaf = True
        End With

        With .Item(4)
            .DisplayName = "Show"
            .FullName = "Display the selective binding state for each subnet on the system"
            .Switch = "show"
            .SyntaxPosition = 3
            .Index = 4
            .ExecuteOnDBLClick = True

        End With

        ' The counter is set only here, after the add and delete subtrees are built and before
        ' filter. The filter menu and its descendants therefore count up from 3, whatever those
        ' earlier subtrees left in the counter.
        globalNextSyntaxPosition_ = 3

        With .Item(5)
            .DisplayName = "Filter"
            .FullName = "rules and conditions for RPC Firewall filtering"
            .Switch = "filter"
            .SyntaxPosition = 3
            .Index = 5
            .SubCommandsCollection = RPC_Filter.InitializeNetshRPCFilterData()
        End With

        With .Item(6)
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 3
            .Index = 6
            .ExecuteOnDBLClick = True
        End With

    End With
End Function

End Module
