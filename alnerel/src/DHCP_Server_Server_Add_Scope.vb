''' <summary>
''' Builds the six input fields of the add scope command under slot 3 of the nested branch at
''' parentIndeX_. It follows the same steps as the other add commands: set the branch's count, flags
''' and label, allocate a six-slot array, then fill each slot by index. Target server shares value
''' group 9, the address, mask and name are required text boxes, the comment is optional, and Help
''' closes the list. The whole parent chain must exist before the call, and the allocation must come
''' before the With blocks.
''' </summary>
Module DHCP_Server_Server_Add_Scope
    ''' <summary>
    ''' Fills slot 3 of the shared add branch. The parent path must already exist at parentIndeX_.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerAddScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count must match New MyCommandItem(5) below, which holds six items, indexes 0 to 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 6

        ' These are the same flag values as in the Class and OptionDef branches; only Count,
        ' ParentName and the items differ.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection _
            .ExtractDataOfSelectedItemOnly = False
        ' Leaf branch: these items are input fields, not further subcommands.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection _
            .IsEndOfBranch = True
        ' Once the array is allocated, a valid selection runs from 0 to 5, and -1 is outside that
        ' range.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection _
            .CurrentlySelectedItemIndex = -1
        ' The label is set here verbatim, because none of the item switches names the command.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection _
            .ParentName = "Netsh DHCP Server Add Scope"

        ' Must run before the With blocks below, which index into this array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection _
            .Item = New MyCommandItem(5) {}

        ' The slot number in each Item(n) path has to match the .Index assigned inside it, and all
        ' six blocks match.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Same group 9 as Target server in the Class, MScope and OptionDef commands.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1)
            ' Address, mask and name are required and take positions 7, 8 and 9 in that order.
            .Index = 1
            .DisplayName = "Scope Address"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            ' All five input fields set AutoQuote, including the mask and address. Help is the
            ' only item without it.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Subnet Mask"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Scope Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4)
            ' Scope Comment is optional, yet it keeps the group 1 colour.
            .Index = 4
            .DisplayName = "Scope Comment"
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            ' Positions run 4, 7, 8, 9, 10, 11 with no gaps after 7. A new optional field placed
            ' between the comment and Help would need Help moved to 12.
            .SyntaxPosition = 10
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection _
            .Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5)
            ' Help stays last at position 11, after the comment at 10.
            .Index = 5
            .DisplayName = "Help"
            .Switch = "/?"
            ' Only Help sets ExecuteOnDBLClick and IsHelpItem, and it is the only item with no
            ' InputControlType.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_ 
            .SyntaxPosition = 11
        End With
    End Function
End Module
