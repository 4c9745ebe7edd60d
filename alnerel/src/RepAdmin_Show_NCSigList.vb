''' <summary>
''' Builds and returns a MyCommandItemCollection describing every input item on one command screen:
''' a DSA_List combo, target text boxes, a home server box, credential items, a retry checkbox and a
''' help item. Each item gets a display name, control type, optional switch, dependency rules,
''' background color and syntax position, and is then appended by growing the Item array with ReDim
''' Preserve. The array slot, the Index field and the running counter stay equal throughout. The
''' combo offers target prefixes such as "site:" or "nc:", and the text boxes after it name those
''' prefixes in their DependencyPolicies. The help item, with switch "/help:showncsig", is stored
''' last, and then Count is set from the counter.
''' </summary>
Module RepAdmin_Show_NCSigList
    ''' <summary>
    ''' Each call builds a new collection; syntax positions count up from globalNextSyntaxPosition_,
    ''' which this function reads but never assigns.
    ''' </summary>
    Function InitializeRepAdminShowNCSigListData() As MyCommandItemCollection
        Dim myItem As New MyCommandItem
        Dim myCommandItemCollection As New MyCommandItemCollection

        myCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollection.IsEndOfBranch = True
        myCommandItemCollection.CurrentlySelectedItemIndex = -1 ' We would want the syntax to be constructed based on this item selection

        Dim helpItem As MyCommandItem
        ' Starts at -1 because every item block adds 1 before using it, so the first item gets
        ' index 0 and, after the last block, the variable holds the highest index.
        Dim My_Item_Number As Integer = -1
        ' Also advanced before use: with a starting value P, the eight regular items get positions
        ' P+1 through P+8 in the order they are built.
        Dim my_current_syntax_position As Integer = globalNextSyntaxPosition_

        '========================
        '********************************* item #
        myItem = InitializeMyCommandItem() : My_Item_Number += 1 : my_current_syntax_position += 1

        ' Index comes from the counter just advanced, so each item's Index equals the slot it is
        ' stored in below.
        myItem.Index = My_Item_Number

        '*** ITEM DATA
        myItem.DisplayName = "DSA_List"
        myItem.InputControlType = InputControlTypeEnum.ComboBox
        myItem.AutoQuote = True

        ' IncrementComboIndex(True, True) is called once before the entries, and each entry then
        ' takes its index argument from its own IncrementComboIndex(False, False) call, evaluated
        ' in the order these lines run.
        IncrementComboIndex(True, True)
        ' Each entry pairs the text shown in the combo with its value string; "*" stands alone,
        ' the others end in a colon, and site:, nc:, pnc:, mnc: and four fsmo_ values reappear in
        ' the DependencyPolicies of the text boxes below.
        SetComboBoxData(myItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

        myItem.ForceTextValueColorToSwitchColor = True
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ' ReDim Preserve grows Item to My_Item_Number + 1 slots and keeps earlier items, so the
        ' counter must be advanced before this line in each block or the previous item would be
        ' overwritten.
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : My_Item_Number += 1 : my_current_syntax_position += 1

        myItem.Index = My_Item_Number

        '*** ITEM DATA
        myItem.DisplayName = "Site name"
        ' The token before the caret, "site:", is spelled exactly as the DSA_List value for "All
        ' DSAs in site"; keep the two identical when editing either.
        myItem.DependencyPolicies = "site:^1~2"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.IsRequired = True
        myItem.ConcatenateTextValueToPrevText = True
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : My_Item_Number += 1 : my_current_syntax_position += 1

        myItem.Index = My_Item_Number

        '*** ITEM DATA
        myItem.DisplayName = "NC"
        ' One comma-separated entry per NC-related DSA_List value, nc:, pnc: and mnc:, each with
        ' the same ^1~2 suffix as the site rule.
        myItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.IsRequired = True
        myItem.ConcatenateTextValueToPrevText = True
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : My_Item_Number += 1 : my_current_syntax_position += 1

        myItem.Index = My_Item_Number

        '*** ITEM DATA
        myItem.DisplayName = "FSMO DN/RDN"
        ' Names four of the six fsmo_ values offered in DSA_List; fsmo_dnm: and fsmo_schema: do
        ' not appear, and unlike Site name and NC this item does not set IsRequired.
        myItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.ConcatenateTextValueToPrevText = True
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : My_Item_Number += 1 : my_current_syntax_position += 1

        myItem.Index = My_Item_Number

        '*** ITEM DATA
        myItem.DisplayName = "Home server DNS name"
        ' Carries its own /homeserver: switch and, unlike the target items above, sets neither
        ' AutoQuote nor DependencyPolicies.
        myItem.Switch = "/homeserver:"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.ConcatenateTextValueToPrevText = True
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : My_Item_Number += 1 : my_current_syntax_position += 1

        myItem.Index = My_Item_Number

        '*** ITEM DATA
        myItem.DisplayName = "Domain\User"
        myItem.Switch = "/u:"
        myItem.AutoQuote = True
        myItem.SharedValuesGroupIndex = 5 ' 5 reserved for u: switch
        myItem.ConcatenateTextValueToPrevText = True
        myItem.InputControlType = InputControlTypeEnum.TextBox
        ' Only this item sets a BrowseDialogType; the /u:, /pw: and /retry items use the same
        ' SharedValuesGroupIndex numbers, 5, 6 and 74, in every builder in this document.
        myItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : my_item_number += 1 : my_current_syntax_position += 1

        ' my_item_number is the same variable as My_Item_Number, because Visual Basic names are
        ' not case-sensitive, so the count carries on unbroken.
        myItem.Index = my_item_number

        '*** ITEM DATA
        myItem.DisplayName = "User's password"
        ' Refers to the "/u:" Switch of the Domain\User item above, in the same form the target
        ' text boxes use for DSA_List values.
        myItem.DependencyPolicies = "/u:^1~2"
        myItem.Switch = "/pw:"
        myItem.SharedValuesGroupIndex = 6 ' 6 reserved for pw: switch
        myItem.IsRequired = True
        myItem.ConcatenateTextValueToPrevText = True
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.IsPassword = True
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        myItem = InitializeMyCommandItem() : my_item_number += 1 : my_current_syntax_position += 1

        myItem.Index = my_item_number

        '*** ITEM DATA
        myItem.DisplayName = "Retry failed DC binding"
        myItem.Switch = "/retry"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.SharedValuesGroupIndex = 74 ' 74 reserved for /retry switch
        '*** ITEM APPEARANCE
        myItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myItem.SyntaxPosition = my_current_syntax_position
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = myItem
        '********************************* item #
        helpItem = New MyCommandItem
        ' The help item is created with New instead of InitializeMyCommandItem, so none of that
        ' helper's setup applies to it; both counters are still advanced, giving it the index
        ' after the last regular item.
        my_item_number += 1 : my_current_syntax_position += 1

        helpItem.Index = my_item_number

        '*** ITEM DATA
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/help:showncsig"
        helpItem.ExecuteOnDBLClick = True
        '*** ITEM APPEARANCE
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        ' Takes globalNextSyntaxPosition_ directly rather than the advanced counter: with a start
        ' value P the help item sits at P, while the other items occupy P+1 to P+8.
        helpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve myCommandItemCollection.Item(My_Item_Number)
        myCommandItemCollection.Item(My_Item_Number) = helpItem
        '********************************* item #
        myCommandItemCollection.Count = my_item_number + 1

        ' Count is the last index plus one: indexes 0 to 8 here give Count 9, the same as the Item
        ' array length after the final ReDim.
        Return myCommandItemCollection
    End Function
End Module
