''' <summary>
''' Fills the parameter list of "delete address", child 0 of the delete node (child 2 of the IPv6
''' node).
''' </summary>
Module IPv6_IPv6_Delete_Address
    ''' <summary>
    ''' The delete address node must already exist at this path. Its item array is replaced with
    ''' four parameter slots.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteAddressData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        '--At this point, SubCommandsCollection.Item[8].SubCommandsCollection.Item[6].SubCommandsCollection.Item[2] = IPv6 delete branch main command and parameters.

        '-- Initialize the sub commands of IPv6 Delete Address after this line.

        '-- The parameters of "netsh interface ipv6 delete address".
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
        ' Upper bound 3 gives four slots, matching the Count of 4 set just above. Both must change
        ' together if a parameter is added.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(3) {}

        '-- Important Notes:
        '-- 1: Code generator uses this value to determine if a whole tree members will be extracted, or only the items of selected tree node. Value -1 means extract all items.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Unlike the add node, this list is a leaf. Every parameter is extracted, not only the
        ' selected one, and nothing below it is expanded.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' No parameter is selected when the list is first shown.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        '-- 2: Code generator uses the following value to determine the command tree node name. Value greater than -1 means get the item value whose index is equal to ParentNameIs_Index_OfItem_.
        '-- Format is netsh interface IPv6 Delete Address

        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Delete Address"

        '-- 3: The root command parameters ("netsh interface IPv6 delete address") have been programmed and programmed to SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).subCommandsCollection.Item(0) (IPv6 delete address root keyword)
        '-- Therefore, we must assign the following variabls the values of the member/leaf items or the current branch subbranches.

        '-- Initialize the param items of delete address subbranch.

        '-- Interface
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Interface"
            ' The value is joined straight onto the switch after "=", with no space, and AutoQuote
            ' is on. An adapter name containing spaces, such as Ethernet 2, stays one argument:
            ' interface="Ethernet 2".
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            ' Group 43 is also used by the interface item of delete destinationcache. Keep the two
            ' equal if they are to share entered values.
            .SharedValuesGroupIndex = 43
            ' Interface and address are required. Store is optional and may be left out of the
            ' command.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Parameters take positions 7 to 10, after "netsh interface ipv6 delete address", in
            ' that order.
            .SyntaxPosition = 7
        End With

        '-- Address
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "IPv6 Address"
            .Switch = "address="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        '-- Store
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True

            ' ReDim to upper bound 1 gives two choices, matching Count 2. The drop-down list
            ' allows only these, and the Switch text, not the display name, goes into the command,
            ' as store=active or store=persistent.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
            .ComboBoxItems.Item(0).Switch = "active"
            .ComboBoxItems.Item(1).DisplayName = "Persistent"
            .ComboBoxItems.Item(1).Switch = "persistent"

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        '-- Help
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Help"
            ' This help item uses "/?", while the add and destinationcache help items use "?".
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 10
        End With
    End Function
End Module

''' <summary>
''' Fills the parameter list of "delete destinationcache", child 1 of the delete node.
''' </summary>
Module IPv6_IPv6_Delete_DestinationCache
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteDestinationCacheData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        '--At this point, SubCommandsCollection.Item[8].SubCommandsCollection.Item[6].SubCommandsCollection.Item[2] = IPv6 delete branch main command and parameters.

        '-- Initialize the sub commands of IPv6 Delete DestinationCache after this line.

        '-- The parameters of "netsh interface ipv6 delete destinationcache".
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4
        ' Four slots (upper bound 3), matching the Count of 4 set just above.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(3) {}

        '-- Important Notes:
        '-- 1: Code generator uses this value to determine if a whole tree members will be extracted, or only the items of selected tree node. Value -1 means extract all items.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' A leaf list. All parameters are extracted, and nothing below it is expanded.
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        '-- 2: Code generator uses the following value to determine the command tree node name. Value greater than -1 means get the item value whose index is equal to ParentNameIs_Index_OfItem_.
        '-- Format is netsh interface IPv6 Delete DestinationCache
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Delete DestinationCache"

        '-- 3: The root command parameters ("netsh interface IPv6 delete destinationcache") have been programmed and programmed to SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).subCommandsCollection.Item(1) (IPv6 delete destinationcache root keyword)
        '-- Therefore, we must assign the following variabls the values of the member/leaf items or the current branch subbranches.

        '-- Initialize the param items of delete destinationcache subbranch.

        '-- Interface
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Interface"
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Same shared values group as the interface item of delete address.
            .SharedValuesGroupIndex = 43
            .AutoQuote = True
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            ' Only the interface is required here. Subinterface and address are optional.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        '-- Sub-interface LUID
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Sub-Interface LUID"
            .Switch = "subinterface="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Subinterface and address both take position 8, after the interface.
            .SyntaxPosition = 8
        End With

        '-- Address
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "IPv6 Address"
            .Switch = "address="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        '-- Help
        '-- ---------------------------------------------------------------
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help is the last item, at position 9.
            .SyntaxPosition = 9
        End With
    End Function
End Module
