''' <summary>
''' Builds the item collection for a delete command on the destination cache. The items are, in
''' order: an optional interface item, free-text sub-interface and address items, and a help item;
''' there is no store option. Items are appended with ReDim Preserve, each tagged with its array
''' slot as Index and the next SyntaxPosition counted from FIRST_ROW. Count is set from the last
''' slot at the end.
''' </summary>
Module Netsh_Interface_IP_Delete_DestCache
    '=================================================================================================================================================================================================

    Function InitializeNetshInterfaceIPDeleteDestCacheData() As MyCommandItemCollection    'v1.9
        InitializeNetshInterfaceIPDeleteDestCacheData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPDeleteDestCacheData.IsEndOfBranch = True
        InitializeNetshInterfaceIPDeleteDestCacheData.CurrentlySelectedItemIndex = NOT_SPECIFIED

        Dim CommandItem As New MyCommandItem

        Dim ItemIndex As Integer = -1
        Dim ItemDisplayPosition As Integer = FIRST_ROW - 1

        ItemIndex += 1 : ItemDisplayPosition += 1
        ReDim Preserve InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex)
        ' The interface item comes from the shared builder, then is made optional and given the
        ' "interface=" switch here, replacing whatever that builder set.
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex).Index = ItemIndex
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex).SyntaxPosition = ItemDisplayPosition
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex).IsRequired = False
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex).Switch = "interface="

        ' Sub-interface comes before address here, the reverse of the ARP cache and neighbors
        ' builders, so their positions are 7 and 8.
        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "LUID of Sub-Interface"
        CommandItem.Switch = "subinterface=" : CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition

        ReDim Preserve InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex) = CommandItem

        CommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : ItemDisplayPosition += 1 : CommandItem.Index = ItemIndex : CommandItem.DisplayName = "IP Address"
        CommandItem.Switch = "address=" : CommandItem.InputControlType = InputControlTypeEnum.TextBox
        CommandItem.ConcatenateTextValueToPrevText = True : CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CommandItem.SyntaxPosition = ItemDisplayPosition

        ReDim Preserve InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex) = CommandItem

        '-----------------------------------------------------------------
        Dim Help_ As New MyCommandItem 'help
        ' Made with New rather than InitializeMyCommandItem; it uses the "?" help switch and runs
        ' on double-click.
        With Help_
            ItemIndex += 1 : ItemDisplayPosition += 1 : .Index = ItemIndex : .DisplayName = "Help" : .Switch = HELP_SWITCH_2
            .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = ItemDisplayPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex)
        InitializeNetshInterfaceIPDeleteDestCacheData.Item(ItemIndex) = Help_

        ' There are four slots, 0 to 3, so Count is 4 and positions run 6 to 9.
        InitializeNetshInterfaceIPDeleteDestCacheData.Count = ItemIndex + 1
    End Function
    '=================================================================================================================================================================================================
End Module
