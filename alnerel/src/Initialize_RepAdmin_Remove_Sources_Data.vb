''' <summary>
''' Builds the argument list for the remove-sources command as an ordered MyCommandItemCollection
''' and returns it. Each block gets a fresh item from InitializeMyCommandItem, advances counter and
''' syntaxpos together, fills the item, then grows RetCode.Item by one with ReDim Preserve and
''' stores the item there. As a result, the array slot, Index and SyntaxPosition all follow the
''' order written. Positions count up from whatever globalNextSyntaxPosition_ holds on entry; this
''' function reads the global but never changes it. Several DependencyPolicies strings name combo
''' tokens or switches defined by earlier items, so those tokens must be spelled identically in both
''' places.
''' </summary>
Module Initialize_RepAdmin_Remove_Sources_Data

    Public Function InitializeRepAdminRemoveSourcesData() As MyCommandItemCollection

        Dim oItem As MyCommandItem
        Dim RetCode As MyCommandItemCollection

        RetCode = New MyCommandItemCollection
        ' Argument-list builders here set this flag to False and IsEndOfBranch to True. The menu
        ' builders that offer a choice of sub-commands set this flag to True and leave
        ' IsEndOfBranch unset.
        RetCode.ExtractDataOfSelectedItemOnly = False
        RetCode.IsEndOfBranch = True
        ' -1 is below index 0 of the first item, so the stored index matches no item at the start.
        RetCode.CurrentlySelectedItemIndex = -1

        oItem = New MyCommandItem

        ' counter starts at -1 and is raised before each item, so the first Index is 0 and the
        ' array's upper bound equals counter after each ReDim. syntaxpos runs the same way from
        ' the global: with globalNextSyntaxPosition_ at 3, the nine argument items get positions 4
        ' through 12.
        Dim counter As Integer = -1
        Dim syntaxpos As Integer = globalNextSyntaxPosition_

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "DSA_List"
        oItem.InputControlType = InputControlTypeEnum.ComboBox
        oItem.IsRequired = True
        oItem.AutoQuote = True

        ' IncrementComboIndex is called once with both flags set before any entry. It is then
        ' evaluated again as the last argument of each SetComboBoxData call, so the twelve entries
        ' receive its values in the order written.
        IncrementComboIndex(True, True)
        ' Each entry pairs display text with a value token. The tokens "site:", "nc:", "pnc:",
        ' "mnc:" and four of the "fsmo_" ones reappear in the DependencyPolicies of the items
        ' below.
        SetComboBoxData(oItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex)
        SetComboBoxData(oItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex)

        oItem.ForceTextValueColorToSwitchColor = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ' ReDim Preserve keeps the items already stored while raising the upper bound to counter;
        ' the same two steps close every block.
        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "Site name"
        ' The token before "^" is the "site:" value of the DSA_List combo.
        oItem.DependencyPolicies = "site:^1~2"
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.AutoQuote = True
        oItem.IsRequired = True
        oItem.ConcatenateTextValueToPrevText = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "NC"
        oItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.AutoQuote = True
        oItem.IsRequired = True
        oItem.ConcatenateTextValueToPrevText = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "FSMO DN/RDN"
        ' "fsmo_dnm:" and "fsmo_schema:" are not listed. Unlike the Site name and NC items, this
        ' item does not set IsRequired.
        oItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.AutoQuote = True
        oItem.ConcatenateTextValueToPrevText = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        ' This item has no switch and no DependencyPolicies, is required, and uses the group 4
        ' colour. The auth-mode list puts an optional "New mode" item at this same index 4.
        oItem.DisplayName = "Naming context"
        oItem.AutoQuote = True
        oItem.IsRequired = True
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "Home server DNS name"
        oItem.Switch = "/homeserver:"
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.ConcatenateTextValueToPrevText = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "Domain\User"
        oItem.Switch = "/u:"
        oItem.AutoQuote = True
        ' The auth-mode argument list gives its user, password and retry items these same three
        ' SharedValuesGroupsStruct members.
        oItem.SharedValuesGroupIndex = SharedValuesGroupsStruct.eRepadmin_u
        oItem.ConcatenateTextValueToPrevText = True
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        oItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "User's password"
        ' The token before "^" is the "/u:" switch of the Domain\User item just above. IsPassword
        ' is set on this item only.
        oItem.DependencyPolicies = "/u:^1~2"
        oItem.Switch = "/pw:"
        oItem.SharedValuesGroupIndex = SharedValuesGroupsStruct.eRepadmin_pw
        oItem.IsRequired = True
        oItem.ConcatenateTextValueToPrevText = True
        oItem.InputControlType = InputControlTypeEnum.TextBox
        oItem.IsPassword = True
        oItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "Retry failed DC binding"
        oItem.Switch = "/retry"
        oItem.InputControlType = InputControlTypeEnum.CheckBox
        oItem.SharedValuesGroupIndex = SharedValuesGroupsStruct.eRepadmin_retry
        oItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        oItem.SyntaxPosition = syntaxpos

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        Dim oHelpItem As MyCommandItem
        ' Unlike the other items, the Help item is created with New rather than
        ' InitializeMyCommandItem. It takes Index 9, the last slot.
        oHelpItem = New MyCommandItem
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oHelpItem.Index = counter
        oHelpItem.DisplayName = "Help"
        oHelpItem.Switch = "/help:removesources"
        oHelpItem.ExecuteOnDBLClick = True
        oHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItem.IsHelpItem = True
        ' The Help item uses globalNextSyntaxPosition_ itself rather than syntaxpos, so with the
        ' global at 3 it gets 3, one below DSA_List's 4.
        oHelpItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oHelpItem

        '//------------------------------------------------------------------------------------------

        RetCode.Count = counter + 1

        ' Count was just set to counter + 1, which is 10 here for indices 0 through 9.
        Return RetCode

    End Function

End Module
