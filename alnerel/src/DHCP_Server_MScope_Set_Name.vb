''' <summary>
''' Fills the parameter list for set name inside slot 3 of the mscope set node, writing directly
''' into the global command tree rather than returning a separate collection. It depends on the
''' caller having already resized the set node. It lays out four entries: an optional target server,
''' a required multicast scope address, a required new name and a help entry. Each entry is tagged
''' with the netsh token position it fills.
''' </summary>
Module DHCP_Server_MScope_Set_Name
    ''' <summary>
    ''' parentIndeX_ must be the same root index the caller used, so that the long path reaches the
    ''' slot the caller just created.
    ''' </summary>
    Public Function InitializeNetshDHCPServerMScopeSetNameData( _
    ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' ************************************************************************************
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address>
        '              {[set name <New Name> [<Scope Comment>] | set comment [<Scope Comment>]]}
        ' ************************************************************************************

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 4

        ' The ReDim to upper bound 3 gives slots 0 to 3, matching the Count of 4 set just above;
        ' changing one without the other leaves them out of step.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
               SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3)

        ' False, the opposite of the set level above, because this is a list of parameters rather
        ' than a choice between subcommands.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False

        ' Marks this list as a leaf with no further subcommand level below it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Set Name"

        '  ----------------------------------------------------------------------------
        '  Target server
        '  ----------------------------------------------------------------------------
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)

            ' Index equals the slot number in each With block of this list.
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
            ' Group 9 is given to the target server item in every module here, tying those server
            ' fields together. Group 75 does the same for the multicast scope items.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4 ' netsh dhcp server [\\<Computer Name>] -> 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1)

            .Index = 1
            .DisplayName = "Target multicast scope"
            .SharedValuesGroupIndex = 75
            .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
            ' The server is bracketed, and so optional, in the netsh syntax. Only the scope
            ' address and the new name carry IsRequired.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6 ' netsh dhcp server [\\<Computer Name>] mscope <Scope Address> -> 6
        End With

        '  ----------------------------------------------------------------------------
        '  /New Name
        '  -----------------------------------------------------------------------------
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2)

            .Index = 2
            .DisplayName = "New Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9 ' netsh dhcp server [\\<Computer Name>] mscope <Scope Address> set name <New Name> -> 9
        End With

        '  ----------------------------------------------------------------------------
        '  Help
        '  -----------------------------------------------------------------------------
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3)

            .Index = 3
            .DisplayName = "Help"
            ' Help uses /? at position 10, one past the new name at 9, so it comes after all other
            ' arguments.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 10
        End With

    End Function
End Module
