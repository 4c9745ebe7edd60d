''' <summary>
''' Builds the nine-item parameter list for setting profile values: profile name, interface, five
''' items with fixed keyword entries, a free-text maximum delay, and Help at the end. Each parameter
''' block runs the same steps in the same order: get a new item, step the index and syntax position
''' together, set its switch and input type, then grow the array and store the item. The base for
''' syntax positions comes from a counter kept outside this function, which each call advances by
''' one, so the positions depend on which list builders ran earlier. Every combo list needs
''' IncrementComboIndex(True, True) before its entries.
''' </summary>
Module WLAN_Set_ProfileParameter
    
    ''' <summary>
    ''' Parameters for setting values in a profile. Name and interface are the only items marked
    ''' required; the others may be left out.
    ''' </summary>
    Public Function InitializeNetshWLANSetProfileParameterData() As MyCommandItemCollection
        Dim currentMyCommandItemCollection As New MyCommandItemCollection
        Dim currentMyCommandItem As MyCommandItem
        currentMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        currentMyCommandItemCollection.IsEndOfBranch = True
        ' -1 lies outside the index range 0 to 8, so it matches no stored item when the list is
        ' returned.
        currentMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        currentMyCommandItem = New MyCommandItem()
        Dim currentMyCommandItemIndex As Integer = -1
        Dim currentSyntaxPosition As Integer
        ' A second call to this function gives different positions. If the counter holds 3 before
        ' the first call, that call's items take 5 to 13, and a second call's items take 6 to 14.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Nine items follow. With the global at G after this line, they take positions G+1 to G+9
        ' and indices 0 to 8.
        currentSyntaxPosition = globalNextSyntaxPosition_



        ' Within every block, the syntax position equals the base plus one plus the index. Profile
        ' Name is index 0 at base plus 1, and fips is index 7 at base plus 8, so moving a block
        ' changes both numbers.
        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Profile Name"
        currentMyCommandItem.Switch = "name="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Only this item and interface set IsRequired. The others keep whatever value
        ' InitializeMyCommandItem leaves.
        currentMyCommandItem.IsRequired = True

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ' Each block must ReDim to its own index before it stores the item, because writing past
        ' the current upper bound throws.
        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "interface name"
        currentMyCommandItem.Switch = "interface="
        ' Same shared group, 43, as the interface items in the show lists.
        currentMyCommandItem.SharedValuesGroupIndex = 43
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Interface is the only item in this list that sets a browse dialog type.
        currentMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        currentMyCommandItem.IsRequired = True

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "authentication Mode"
        currentMyCommandItem.Switch = "authMode="
        ' The five combo items each use TextAndComboBox. The three free-text items, name,
        ' interface and maxdelay, use TextBox.
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Starts the entry numbering for this list, and each option below takes the next value in
        ' line order.
        IncrementComboIndex(True, True)
        ' Keywords are camel case, such as machineOrUser, and are stored exactly as written in the
        ' second string.
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "machine or User", "machineOrUser", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "machine Only", "machineOnly", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "user Only", "userOnly", IncrementComboIndex(False, False))
        ' With four entries, the False, False call runs four times for this list. A fifth option
        ' would be one more SetComboBoxData line placed before AutoQuote.
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "guest", "guest", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Single Sign-On Mode"
        currentMyCommandItem.Switch = "ssoMode="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' ssoMode calls this again, as every combo list here does, so its three entries are
        ' numbered from their own start and not after authMode's four.
        IncrementComboIndex(True, True)
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "pre-Logon", "preLogon", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "post Logon", "postLogon", IncrementComboIndex(False, False))
        ' For none, the label and the keyword are the same string. That also holds for guest, yes
        ' and no.
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "none", "none", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "maximum Delay"
        ' The switch is all lower case, though the label has capitals. Only the second string of
        ' an entry or the Switch text is the command keyword.
        currentMyCommandItem.Switch = "maxdelay="
        ' No entries and no range or numeric check are set here, so maxdelay takes whatever text
        ' is typed.
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        ' The label differs from the switch; allowdialog= is what this item carries.
        currentMyCommandItem.DisplayName = "show pre logon Dialog"
        currentMyCommandItem.Switch = "allowdialog="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        ' The same two-entry yes/no block repeats for allowdialog, uservlan and fips. Each of
        ' these calls the reset first and then adds yes before no.
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "userVLAN"
        currentMyCommandItem.Switch = "uservlan="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem


        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Federal Information Processing Standards Publication mode"
        currentMyCommandItem.Switch = "fips="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Help must stay last. A new parameter goes before this block so that Help keeps the
        ' highest index and syntax position.
        currentMyCommandItem = New MyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Help"
        currentMyCommandItem.Switch = "?"
        ' ExecuteOnDBLClick and IsHelpItem are set only on this item.
        currentMyCommandItem.ExecuteOnDBLClick = True
        currentMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        currentMyCommandItem.IsHelpItem = True
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Count is 9 here.
        currentMyCommandItemCollection.Count = currentMyCommandItemIndex + 1
        ' Assigning to the function name returns the collection once the function ends.
        InitializeNetshWLANSetProfileParameterData = currentMyCommandItemCollection
    End Function
End Module
