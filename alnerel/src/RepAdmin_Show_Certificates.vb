' Builds the input items for a certificate-listing command page: a target selector, three text
' boxes tied to values of that selector, connection options and a final help entry.
' InitializeRepAdminShowCertificatesData returns a new MyCommandItemCollection on each call. Each
' input is added the same way: take a base item from InitializeMyCommandItem, give it the next
' array index and syntax position, set its properties, grow the Item array by one and store the
' item. The code reads globalNextSyntaxPosition_ and the background color globals but does not
' assign them.
Imports alnerel.Declarations
Module RepAdmin_Show_Certificates
    ''' <summary>
    ''' Returns nine items with indices 0 to 8: eight inputs in command-line order, then the help
    ''' entry; Count is set at the end to match the array length.
    ''' </summary>
    Function InitializeRepAdminShowCertificatesData() As MyCommandItemCollection
        Dim myCommandItems As New MyCommandItemCollection
        myCommandItems.ExtractDataOfSelectedItemOnly = False
        myCommandItems.IsEndOfBranch = True
        ' Item indices start at 0, so a value of -1 matches no stored item.
        myCommandItems.CurrentlySelectedItemIndex = -1

        'initialize the items
        Dim myCommandItem As New MyCommandItem
        Dim myAddtionalCommandItem As MyCommandItem
        ' Both counters go up once for each item, so Index and SyntaxPosition move together;
        ' starting at -1 gives the first item index 0, and the first item gets syntax position
        ' globalNextSyntaxPosition_ + 1.
        Dim myArrayIndex As Integer = -1
        Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_

        '****************************************************************************************************

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "DSA_List"
        myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        myCommandItem.AutoQuote = True
        ' This call uses True, True and comes before the entries; each SetComboBoxData call below
        ' takes its index from a False, False call, so the twelve entries get their indices from
        ' the same counter in listing order.
        IncrementComboIndex(True, True)
        ' Each entry pairs the text shown to the user with the value used for the command; every
        ' value except * ends in a colon, and the text boxes below name these values in their
        ' DependencyPolicies.
        SetComboBoxData(myCommandItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
        myCommandItem.ForceTextValueColorToSwitchColor = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ' ReDim Preserve grows the Item array to myArrayIndex + 1 slots and keeps the earlier
        ' items, so the array length always equals the number of items stored so far.
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Site name"
        ' The key site: matches the site: value of the DSA_List combo, which ties this box to that
        ' choice.
        myCommandItem.DependencyPolicies = "site:^1~2"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.IsRequired = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "NC"
        ' Three comma-joined keys, one for each NC-related combo value (nc:, pnc:, mnc:), so this
        ' one box serves whichever of the three is chosen.
        myCommandItem.DependencyPolicies = "nc:^1~2," & _
                                                    "pnc:^1~2," & _
                                                    "mnc:^1~2"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.IsRequired = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "FSMO DN/RDN"
        ' Only the PDC, RID, IM and ISTG combo values are listed here, with no key for the DNM or
        ' Schema values, and this item is not marked IsRequired, unlike Site name and NC.
        myCommandItem.DependencyPolicies = "fsmo_pdc:^1~2," & _
                                                    "fsmo_rid:^1~2," & _
                                                    "fsmo_im:^1~2," & _
                                                    "fsmo_istg:^1~2"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Home server DNS name"
        ' Unlike the three boxes above, this item has its own Switch and no DependencyPolicies or
        ' IsRequired, but it keeps the group 1 background.
        myCommandItem.Switch = "/homeserver:"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Domain\User"
        myCommandItem.Switch = "/u:"
        myCommandItem.AutoQuote = True
        ' Group numbers 5, 6 and 74 on the user, password and retry items are the same as on the
        ' matching items of the show-changes builder.
        myCommandItem.SharedValuesGroupIndex = 5
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "User's password"
        ' The key /u: is the Switch of the Domain\User item above, which links the password box to
        ' that item.
        myCommandItem.DependencyPolicies = "/u:^1~2"
        myCommandItem.Switch = "/pw:"
        myCommandItem.SharedValuesGroupIndex = 6
        myCommandItem.IsRequired = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.IsPassword = True
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Retry failed DC binding"
        myCommandItem.Switch = "/retry"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.SharedValuesGroupIndex = 74
        ' Domain\User, password and retry use the group 3 background, which sets them apart from
        ' the group 1 target inputs above.
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem


        'Help button Command
        myAddtionalCommandItem = New MyCommandItem
        ' The help entry is created with New and not InitializeMyCommandItem, so it starts from
        ' MyCommandItem's own defaults, but it still takes the next index, 8.
        myArrayIndex += 1
        mySyntaxPosition += 1
        myAddtionalCommandItem.Index = myArrayIndex
        myAddtionalCommandItem.DisplayName = "Help"
        myAddtionalCommandItem.Switch = "/help:showcert"
        myAddtionalCommandItem.ExecuteOnDBLClick = True
        myAddtionalCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myAddtionalCommandItem.IsHelpItem = True
        ' The help entry takes globalNextSyntaxPosition_ itself and not mySyntaxPosition, so with
        ' a start value of N the inputs hold N + 1 to N + 8 and the help entry holds N.
        myAddtionalCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myAddtionalCommandItem
        ' myArrayIndex is 8 here, so Count becomes 9; it is set only after the last ReDim
        ' Preserve, so it matches the final array length.
        myCommandItems.Count = myArrayIndex + 1

        Return myCommandItems
    End Function
End Module
