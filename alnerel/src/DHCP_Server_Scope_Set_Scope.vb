' Fills the Scope entry, slot 4 of the Set level, with three children: a server field, a required
' scope address field and a help entry. The collection's flags are set first. Then the child array
' is allocated, and each slot is filled through a With block on the full path. The Set level's
' initializer calls this only after allocating slot 4, which every path here indexes into.
Option Strict Off
Option Explicit On
Module DHCP_Server_Scope_Set_Scope

    Public Function InitializeNetshDHCPServerScopeSetScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count is set to 3 before the array exists. The ReDim further down, with upper bound 2,
        ' then creates exactly slots 0, 1 and 2 to match, and drops any children an earlier call
        ' built.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch marks this collection as a leaf: its slots are fields and help, and no
        ' subcollection is built under any of them.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set Scope"




        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)

        '/By design, AutoQuote is set to true for all enter string values
        '/ (Autoquoting is placing quotations after the switch "commandname=the quoted string value"
        '/ and is done internally at execution time)


        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0)
            ' Target server takes shared group 9, the same number given to the server field in the
            ' State and Superscope branches. Unlike the scope field, it does not set IsRequired.
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Scope Address"
            ' Group 76 matches the Target scope field in the State and Superscope branches.
            ' SyntaxPosition 6 sits between the server's 4 and the help entry's 9.
            .SharedValuesGroupIndex = 76
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            ' The help entry has a fixed switch and sets neither an input control nor AutoQuote.
            ' ExecuteOnDBLClick and IsHelpItem set it apart from the fields, and it holds the
            ' highest SyntaxPosition in this collection.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 9
        End With

    End Function

End Module
