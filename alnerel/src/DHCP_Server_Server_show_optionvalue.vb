''' <summary>
''' Fills the sibling node at slot 10 under the same sub-collection 9 used by the optiondef node,
''' giving the Netsh DHCP Server Show OptionValue command five input items. The steps mirror the
''' optiondef setup: size the node, reset its flags and selection, then build each MyCommandItem and
''' store it in the slot numbered by its Index. The extra user= text box sits between All and Vendor
''' Name, which moves the help item to slot 4 and SyntaxPosition 10. The path from parentIndeX_ must
''' already exist, and sub-collection 9 must hold at least eleven entries.
''' </summary>
Module DHCP_Server_Server_show_optionvalue
    Public Function InitializeNetshDHCPServerServerShowOptionValueData( _
                                                                ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 5 matches New MyCommandItem(4) {}, whose slots run 0 through 4, and both numbers
        ' must change together if an item is added or removed.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.Count = 5
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.Item = New MyCommandItem(4) {}

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.IsEndOfBranch = True
        ' -1 is outside slots 0 to 4, so no item starts selected.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.CurrentlySelectedItemIndex = -1

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.ParentName = "Netsh DHCP Server Show OptionValue"


        Dim Opt1, Opt As MyCommandItem

        ' The Target server item has no Switch and shares value group 9 with the Target server
        ' item of the optiondef node.
        Opt = New MyCommandItem

        Opt.Index = 0
        Opt.DisplayName = "Target server"

        Opt.InputControlType = InputControlTypeEnum.TextBox
        Opt.SharedValuesGroupIndex = 9
        Opt.AutoQuote = True

        Opt.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Opt.SyntaxPosition = 4

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.Item(0) = Opt
        Opt1 = New MyCommandItem

        Opt1.Index = 1
        Opt1.DisplayName = "All"
        Opt1.Switch = "all"
        Opt1.InputControlType = InputControlTypeEnum.CheckBox
        Opt1.AutoQuote = True
        ' The All check box lists both text switches, so its ExclusiveList holds two
        ' hyphen-terminated entries, "vendor=" and "user=".
        Opt1.ExclusiveList = "vendor=-user=-"
        Opt1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Opt1.SyntaxPosition = 7


        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.Item(1) = Opt1

        ' Each text item lists the other two switches: User Name names "all" and "vendor=", and
        ' Vendor Name below names "all" and "user=". As a result, all three switched items refer
        ' to one another.
        Dim Opt2 As New MyCommandItem

        Opt2.Index = 2
        Opt2.DisplayName = "User Name"
        Opt2.Switch = "user="
        Opt2.ExclusiveList = "all-vendor=-"
        Opt2.InputControlType = InputControlTypeEnum.TextBox
        Opt2.AutoQuote = True
        Opt2.ConcatenateTextValueToPrevText = True
        Opt2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Opt2.SyntaxPosition = 8

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.Item(2) = Opt2

        Dim Opt3 As New MyCommandItem

        Opt3.Index = 3
        Opt3.DisplayName = "Vendor Name"
        Opt3.Switch = "vendor="
        Opt3.ExclusiveList = "all-user=-"
        Opt3.InputControlType = InputControlTypeEnum.TextBox
        Opt3.AutoQuote = True
        ' Both text boxes set AutoQuote and ConcatenateTextValueToPrevText the same way, as does
        ' the vendor item of the optiondef node.
        Opt3.ConcatenateTextValueToPrevText = True
        Opt3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Opt3.SyntaxPosition = 9

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
                .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
                .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
                .SubCommandsCollection.Item(3) = Opt3
        ' The help item keeps the last slot, 4, and SyntaxPosition 10, and its InputControlType is
        ' left unset, unlike every other item in this node.
        Opt = New MyCommandItem

        Opt.Index = 4
        Opt.DisplayName = "Help"
        Opt.Switch = "/?"
        Opt.ExecuteOnDBLClick = True
        Opt.PermanentBgColor = globalHelpItemBackgroundColoR_
        Opt.IsHelpItem = True
        Opt.SyntaxPosition = 10

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_) _
         .SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) _
         .SubCommandsCollection.Item(9).SubCommandsCollection.Item(10) _
         .SubCommandsCollection.Item(4) = Opt

    End Function
End Module
