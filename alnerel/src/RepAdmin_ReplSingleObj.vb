''' <summary>
''' Builds and returns the option list for the replsingleobj form of the command as a
''' MyCommandItemCollection, with ten option items followed by one help item. Each option block
''' takes an item from InitializeMyCommandItem, raises the array index and the running syntax
''' position by one, and fills the item's fields. It then grows the Item array with ReDim Preserve
''' and stores the item at the new index. Some items carry DependencyPolicies strings that name a
''' value of the DSA_List combo or the /u: switch, which ties them to earlier items. The help item
''' closes the list, and Count is set from the last index.
''' </summary>
Module RepAdmin_ReplSingleObj
    ''' <summary>
    ''' Takes no arguments and reads globalNextSyntaxPosition_ as the base for every syntax
    ''' position, so the order of the blocks below sets both the Index order and the SyntaxPosition
    ''' order.
    ''' </summary>
    Function InitializeRepAdminReplicateSingleObjData() As MyCommandItemCollection
        Dim MyCommandItemCollection_ As New MyCommandItemCollection
        MyCommandItemCollection_.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection_.IsEndOfBranch = True
        ' -1 lies below every valid Index, since the first item stored gets 0.
        MyCommandItemCollection_.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem_ As New MyCommandItem
        Dim MyHelpItem As New MyCommandItem
        ' Starts at -1 so that the first increment gives index 0; after the last block it holds
        ' 10.
        Dim intNewItemIndex As Integer = -1
        ' Options take globalNextSyntaxPosition_ + 1 through + 10. With a base of 10, that is 11 to
        ' 20. Block order decides the position.
        Dim intSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' Each block reassigns MyCommandItem_ here, after the previous block's item has already
        ' been stored in the array.
        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "DSA_List"
        MyCommandItem_.InputControlType = InputControlTypeEnum.ComboBox
        MyCommandItem_.IsRequired = True
        MyCommandItem_.AutoQuote = True
        ' Called once with True, True before any entry is added. Each SetComboBoxData call below
        ' then takes its index from IncrementComboIndex(False, False), so the order of these calls
        ' fixes each entry's index.
        Call IncrementComboIndex(True, True)
        ' The second argument is the text the entry puts into the command. "*" stands alone, while
        ' every other value ends in a colon and is followed by one of the text items below.
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
        MyCommandItem_.ForceTextValueColorToSwitchColor = True
        MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ' ReDim Preserve resizes Item to intNewItemIndex + 1 slots and keeps the earlier items;
        ' here index 0 gives one slot.
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Site name"
        ' The part before ^ is the "site:" value of the DSA_List combo, so this item is tied to
        ' that one choice.
        MyCommandItem_.DependencyPolicies = "site:^1~2"
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.AutoQuote = True
        MyCommandItem_.IsRequired = True
        MyCommandItem_.ConcatenateTextValueToPrevText = True
        MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "NC"
        ' Holds three comma-separated entries, one for each of the nc:, pnc: and mnc: combo
        ' values, all with the same ^1~2 suffix.
        MyCommandItem_.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.AutoQuote = True
        MyCommandItem_.IsRequired = True
        MyCommandItem_.ConcatenateTextValueToPrevText = True
        MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "FSMO DN/RDN"
        ' Names fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg:, four of the six FSMO values in the
        ' combo; unlike Site name and NC, this item is not marked required.
        MyCommandItem_.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.AutoQuote = True
        MyCommandItem_.ConcatenateTextValueToPrevText = True
        MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        ' Has no switch and no dependency, and is required.
        MyCommandItem_.DisplayName = "Source DSA name"
        MyCommandItem_.AutoQuote = True
        MyCommandItem_.IsRequired = True
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Object DN"
        MyCommandItem_.AutoQuote = True
        MyCommandItem_.IsRequired = True
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        ' Object DN takes group 4's colour, which sets it apart from the group 1 target items
        ' above and the group 3 credential items below.
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Home server DNS name"
        ' Optional, with no dependency, and coloured as group 1 even though it comes after Object
        ' DN.
        MyCommandItem_.Switch = "/homeserver:"
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.ConcatenateTextValueToPrevText = True
        MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Domain\User"
        MyCommandItem_.Switch = "/u:"
        MyCommandItem_.AutoQuote = True
        ' Group numbers 5, 6 and 74 are given to the same three options in RepAdmin_Replicate as
        ' well.
        MyCommandItem_.SharedValuesGroupIndex = 5
        MyCommandItem_.ConcatenateTextValueToPrevText = True
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.BrowseDialogType = BrowseDialogTypeStruct.Users
        MyCommandItem_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "User's password"
        ' Ties the password to the /u: switch of the item above; it is marked required, while
        ' Domain\User is not.
        MyCommandItem_.DependencyPolicies = "/u:^1~2"
        MyCommandItem_.Switch = "/pw:"
        MyCommandItem_.SharedValuesGroupIndex = 6
        MyCommandItem_.IsRequired = True
        MyCommandItem_.ConcatenateTextValueToPrevText = True
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.IsPassword = True
        MyCommandItem_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Retry failed DC binding"
        MyCommandItem_.Switch = "/retry"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
        ' The only CheckBox in this list; it is coloured with the credential group.
        MyCommandItem_.SharedValuesGroupIndex = 74
        MyCommandItem_.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        'ADD HELP ITEM
        MyHelpItem = New MyCommandItem
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyHelpItem.Index = intNewItemIndex
        MyHelpItem.DisplayName = "Help"
        ' The switch text names this command form, so it differs between the two modules.
        MyHelpItem.Switch = "/help:replsingleobj"
        MyHelpItem.ExecuteOnDBLClick = True
        MyHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyHelpItem.IsHelpItem = True
        ' Uses globalNextSyntaxPosition_ itself, one below the first option, not the running counter.
        MyHelpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyHelpItem
        'END OF 'ADD HELP ITEM

        MyCommandItemCollection_.Count = intNewItemIndex + 1
        InitializeRepAdminReplicateSingleObjData = MyCommandItemCollection_
    End Function
End Module
