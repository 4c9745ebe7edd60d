''' <summary>
''' Builds and returns the option list for the replicate form of the command as a
''' MyCommandItemCollection, with fifteen option items followed by one help item. It follows the
''' same block pattern as RepAdmin_ReplSingleObj: each block takes an item from
''' InitializeMyCommandItem, raises the index and syntax position by one, sets its fields, grows
''' Item with ReDim Preserve and stores the item. The first five items and the credential items
''' match that module's. A Naming context item and five CheckBox flags take the place of Object DN.
''' Dependencies are written as strings that name combo values or the /u: switch.
''' </summary>
Module RepAdmin_Replicate
    ''' <summary>
    ''' Takes no arguments and reads globalNextSyntaxPosition_ as the base for every syntax
    ''' position, so block order is both the Index order and the place of each option in the built
    ''' command.
    ''' </summary>
    Function InitializeRepAdminReplicatePartitionData() As MyCommandItemCollection
        Dim MyCommandItemCollection_ As New MyCommandItemCollection
        MyCommandItemCollection_.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection_.IsEndOfBranch = True
        ' -1 is below every valid Index, since the first stored item gets 0.
        MyCommandItemCollection_.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem_ As New MyCommandItem
        Dim MyHelpItem As New MyCommandItem
        ' Starts at -1 so that the first block stores at 0; after the fifteenth option it is 14,
        ' and the help item takes 15.
        Dim intNewItemIndex As Integer = -1
        ' Raised before each option, so positions follow block order starting at
        ' globalNextSyntaxPosition_ + 1. With a base of 10 the options take 11 through 25. Moving a
        ' block moves its place in the built command.
        Dim intSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' Each block reassigns MyCommandItem_ here, after the previous block's item has already
        ' been stored in the array.
        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Destination DSA_List"
        MyCommandItem_.InputControlType = InputControlTypeEnum.ComboBox
        MyCommandItem_.IsRequired = True
        MyCommandItem_.AutoQuote = True
        ' Called once with True, True before the first entry. Each SetComboBoxData call below then
        ' takes its index from IncrementComboIndex(False, False), so reordering these calls
        ' changes the entries' indices.
        Call IncrementComboIndex(True, True)
        ' The second argument is the text this entry puts into the command. "*" stands alone,
        ' while every other value ends in a colon and is followed by one of the text items below.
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
        ' ReDim Preserve resizes Item to intNewItemIndex + 1 slots and keeps the items already
        ' stored; for this first item, 0 gives one slot.
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Site name"
        ' The text before ^ matches the "site:" combo value above, which ties this item to that
        ' choice.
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
        ' Three comma-separated entries, one for each of the nc:, pnc: and mnc: combo values, all
        ' with the same ^1~2 suffix.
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
        ' Names fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg:, four of the six FSMO combo values;
        ' this item is not marked required, unlike Site name and NC.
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
        ' Has no switch and no dependency and, like Source DSA name, is required; it takes group
        ' 4's colour, which starts the run of group 4 items.
        MyCommandItem_.DisplayName = "Naming context"
        MyCommandItem_.AutoQuote = True
        MyCommandItem_.IsRequired = True
        MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        ' This is the first of five CheckBox flags (/force, /async, /full, /addref, /readonly).
        ' All of them share group 4's colour with Naming context and carry no DependencyPolicies.
        MyCommandItem_.DisplayName = "Force"
        MyCommandItem_.Switch = "/force"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Asynchronous"
        ' Each flag sits at its own syntax position, so their order in the command follows this
        ' block order.
        MyCommandItem_.Switch = "/async"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Full replication"
        MyCommandItem_.Switch = "/full"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        ' The switch text differs from the display text in spacing and case, so matching by one
        ' gives no match on the other.
        MyCommandItem_.DisplayName = "Add ref"
        MyCommandItem_.Switch = "/addref"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Read only"
        MyCommandItem_.Switch = "/readonly"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        MyCommandItem_.SyntaxPosition = intSyntaxPosition
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyCommandItem_

        MyCommandItem_ = InitializeMyCommandItem()
        intNewItemIndex += 1
        intSyntaxPosition += 1
        MyCommandItem_.Index = intNewItemIndex
        MyCommandItem_.DisplayName = "Home server DNS name"
        ' Optional, with no dependency, and coloured as group 1 even though it follows the group 4
        ' flags.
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
        ' Group numbers 5, 6 and 74 are given to the same three options in RepAdmin_ReplSingleObj
        ' as well.
        MyCommandItem_.Switch = "/u:"
        MyCommandItem_.AutoQuote = True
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
        ' Ties the password to the /u: switch of the item above; it is required, while Domain\User
        ' is not.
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
        ' A CheckBox in the credential colour group, unlike the five group 4 flags above.
        MyCommandItem_.Switch = "/retry"
        MyCommandItem_.InputControlType = InputControlTypeEnum.CheckBox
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
        ' The switch text names this command form and differs from the one in
        ' RepAdmin_ReplSingleObj.
        MyHelpItem.Switch = "/help:replicate"
        MyHelpItem.ExecuteOnDBLClick = True
        MyHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyHelpItem.IsHelpItem = True
        ' The help entry takes globalNextSyntaxPosition_ itself, one below the first option's
        ' position, and not the running counter.
        MyHelpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCommandItemCollection_.Item(intNewItemIndex)
        MyCommandItemCollection_.Item(intNewItemIndex) = MyHelpItem
        'END OF 'ADD HELP ITEM

        MyCommandItemCollection_.Count = intNewItemIndex + 1
        InitializeRepAdminReplicatePartitionData = MyCommandItemCollection_
    End Function
End Module
