' Builds the input fields for the site-options command and returns them as one
' MyCommandItemCollection. Every field is built the same way: take a fresh item from
' InitializeMyCommandItem, give it the next Index and syntax position, set its label, switch and
' control, then grow the Item array by one and store the item. The local counters ItemIndex and
' syntaxPosition are shared by all the blocks, so the order of the blocks sets both the field
' order and the Index values. The help item is stored last, and Count is set from the final index
' only after that.
Option Explicit On

Module Initialize_RepAdmin_Site_Options_Data
    ''' <summary>
    ''' Assigning to the function name sets the return value. Its fields are set without New, which
    ''' only works if MyCommandItemCollection is a value type. Each call builds a new collection
    ''' from scratch.
    ''' </summary>
    Function InitializeRepAdminSiteOptionsData() As MyCommandItemCollection

        InitializeRepAdminSiteOptionsData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminSiteOptionsData.IsEndOfBranch = True
        ' Starts with no selection. -1 lies below every Index handed out here, since those begin
        ' at 0.
        InitializeRepAdminSiteOptionsData.CurrentlySelectedItemIndex = -1

        With InitializeRepAdminSiteOptionsData

            Dim Item As New MyCommandItem
            ' ItemIndex starts at -1 so the first += 1 gives 0. syntaxPosition starts from the
            ' global base, so with a base of 10 the fields get positions 11, 12, 13 and so on.
            Dim ItemIndex As Integer = -1, syntaxPosition As Integer = globalNextSyntaxPosition_

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "DSA"
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.AutoQuote = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ' ReDim Preserve grows the array to ItemIndex + 1 slots and keeps the items already
            ' stored. Each block must therefore run after the block before it.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            ' Unlike DSA, Site carries a switch, "/site:", and is flagged to join its text to the
            ' previous text.
            Item.DisplayName = "Site" : Item.Switch = "/site:"
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.AutoQuote = True
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Option"
            Item.InputControlType = InputControlTypeEnum.TextAndComboBox
            Item.AutoQuote = True

            ' IncrementComboIndex is called once with True, True before the entries, then once per
            ' entry with False, False. Each entry takes the value that call returns, so the
            ' entries must be added in this order.
            IncrementComboIndex(True, True)
            ' Entries come in pairs on one flag name: the value with a leading + and the same name
            ' with a leading -, each with its own display text.
            SetComboBoxData(Item.ComboBoxItems, "Is auto topology disabled", "+IS_AUTO_TOPOLOGY_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is auto topology enabled", "-IS_AUTO_TOPOLOGY_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is topl cleanup disabled", "+IS_TOPL_CLEANUP_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is topl cleanup enabled", "-IS_TOPL_CLEANUP_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is topl min hops disabled", "+IS_TOPL_MIN_HOPS_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is topl min hops enabled", "-IS_TOPL_MIN_HOPS_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is topl detect stale disabled", "+IS_TOPL_DETECT_STALE_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is topl detect stale enabled", "-IS_TOPL_DETECT_STALE_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is inter site auto topology disabled", "+IS_INTER_SITE_AUTO_TOPOLOGY_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is inter site auto topology enabled", "-IS_INTER_SITE_AUTO_TOPOLOGY_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is group caching enabled", "+IS_GROUP_CACHING_ENABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is group caching disabled", "-IS_GROUP_CACHING_ENABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Force KCC whistler behaviour", "+FORCE_KCC_WHISTLER_BEHAVIOR", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Do not force KCC whistler behaviour", "-FORCE_KCC_WHISTLER_BEHAVIOR", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Force KCC W2K election", "+FORCE_KCC_W2K_ELECTION", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Do not force KCC W2K election", "-FORCE_KCC_W2K_ELECTION", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is rand bh selection disabled", "+IS_RAND_BH_SELECTION_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is rand bh selection enabled", "-IS_RAND_BH_SELECTION_DISABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is schedule hashing enabled", "+IS_SCHEDULE_HASHING_ENABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is schedule hashing disabled", "-IS_SCHEDULE_HASHING_ENABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is redundant server topology enabled", "+IS_REDUNDANT_SERVER_TOPOLOGY_ENABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "Is redundant server topology disabled", "-IS_REDUNDANT_SERVER_TOPOLOGY_ENABLED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "W2K3 ignore schedules", "+W2K3_IGNORE_SCHEDULES", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "W2K3 use schedules", "-W2K3_IGNORE_SCHEDULES", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "W2K3 bridges required", "+W2K3_BRIDGES_REQUIRED", IncrementComboIndex(False, False))
            SetComboBoxData(Item.ComboBoxItems, "W2K3 bridges not required", "-W2K3_BRIDGES_REQUIRED", IncrementComboIndex(False, False))

            Item.ForceTextValueColorToSwitchColor = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The Option item keeps the syntaxPosition set at the top of its block; the combo
            ' calls above do not change it.
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            ' The home-server field uses a text box with a check box and the "/homeserver:"
            ' switch, joined to the previous text.
            Item.DisplayName = "Home server DNS name" : Item.Switch = "/homeserver:"
            Item.InputControlType = InputControlTypeEnum.TextAndCheckBox
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Domain\User" : Item.Switch = "/u:"
            Item.AutoQuote = True
            ' The credential fields use group numbers 5 (user), 6 (password) and 74 (retry). The
            ' same numbers are set on these fields in each of these modules.
            Item.SharedValuesGroupIndex = 5
            Item.ConcatenateTextValueToPrevText = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.BrowseDialogType = BrowseDialogTypeStruct.Users
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            ' The password field is required and masked. Its DependencyPolicies string names the
            ' "/u:" switch of the field above.
            Item.DisplayName = "User's password" : Item.DependencyPolicies = "/u:^1~2" : Item.Switch = "/pw:"
            Item.SharedValuesGroupIndex = 6
            Item.IsRequired = True
            Item.ConcatenateTextValueToPrevText = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsPassword = True
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Retry failed DC binding" : Item.Switch = "/retry"
            Item.InputControlType = InputControlTypeEnum.CheckBox
            Item.SharedValuesGroupIndex = 74
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            'I think it is better, at this stage, to have a separate variable for the help Item as we plan to add more items 
            'after this one, e.g., the name of the output file where results for this particular operation (if present) are displayed.
            'This helps because if we assign Item to the help item, then we would have to do something like this:
            'ItemIndex = Item.index and keep reassigning it.
            Dim helpItem As New MyCommandItem
            ' The help item starts from New rather than InitializeMyCommandItem, so only the
            ' values set here are added to the type's defaults. It still takes the next Index, 7.
            ItemIndex += 1 : syntaxPosition += 1 : helpItem.Index = ItemIndex
            helpItem.DisplayName = "Help" : helpItem.Switch = "/help:siteoptions"
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            ' Unlike the other fields, the help item's syntax position is the global base itself,
            ' one below the first field. With a base of 10, the fields get 11 to 17 and help gets
            ' 10.
            helpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = helpItem

            ' Eight items were stored at indices 0 to 7, so Count is 8. It is set after the help
            ' item so that every slot is counted.
            .Count = ItemIndex + 1
        End With
    End Function

End Module
