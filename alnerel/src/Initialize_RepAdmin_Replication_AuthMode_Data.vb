''' <summary>
''' Builds the argument list for the replication auth-mode command, which the replication menu
''' stores as the "Auth mode" entry's sub-command collection. Each block gets an item from
''' InitializeMyCommandItem, advances counter and syntaxpos together, fills the item and appends it
''' to RetCode.Item with ReDim Preserve, so slot, Index and order coincide. Positions count up from
''' globalNextSyntaxPosition_ as it stands at call time; the replication menu has already raised it
''' by one, and this function only reads it. Text-box items link to a DSA_List combo token or to the
''' "/u:" switch through DependencyPolicies strings that repeat those tokens exactly.
''' </summary>
Module Initialize_RepAdmin_Replication_AuthMode_Data

    Public Function InitializeRepAdminReplicationAuthModeData() As MyCommandItemCollection

        Dim oItem As MyCommandItem
        Dim RetCode As MyCommandItemCollection

        RetCode = New MyCommandItemCollection
        ' These two flags set this leaf list apart from the replication menu above it, which sets
        ' ExtractDataOfSelectedItemOnly to True and leaves IsEndOfBranch alone.
        RetCode.ExtractDataOfSelectedItemOnly = False
        RetCode.IsEndOfBranch = True
        RetCode.CurrentlySelectedItemIndex = -1

        oItem = New MyCommandItem

        Dim counter As Integer = -1
        ' Trace: the replication menu raises the global from 2 to 3 before calling here. syntaxpos
        ' therefore starts at 3, and the nine argument items take positions 4 to 12 while counter
        ' runs 0 to 8.
        Dim syntaxpos As Integer = globalNextSyntaxPosition_

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "DSA_List"
        oItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Unlike the remove-sources list, this combo is not marked IsRequired, though its twelve
        ' entries and tokens are identical.
        oItem.AutoQuote = True

        ' The flagged call runs before any entry. Each SetComboBoxData call then takes the next
        ' IncrementComboIndex value as its final argument.
        IncrementComboIndex(True, True)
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

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oItem.Index = counter
        oItem.DisplayName = "Site name"
        ' Names the combo token "site:". Every dependency string in this file uses the same "^1~2"
        ' suffix after its token.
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
        ' Three comma-separated entries, one for each of the "nc:", "pnc:" and "mnc:" tokens.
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
        ' "fsmo_dnm:" and "fsmo_schema:" are not listed, so no text box in this list names those
        ' two choices. This item is also left optional.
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
        ' Index 4 has no switch and no DependencyPolicies. Unlike the Naming context item at the
        ' same index in the remove-sources list, it is not required.
        oItem.DisplayName = "New mode"
        oItem.AutoQuote = True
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
        ' The token before "^" is the "/u:" switch of the preceding Domain\User item, spelled the
        ' same way.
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
        ' The Help item gets Index 9 but globalNextSyntaxPosition_ as its position, which is 3 in
        ' the trace above; counter still advances so that Count covers it.
        oHelpItem = New MyCommandItem
        counter = counter + 1
        syntaxpos = syntaxpos + 1

        oHelpItem.Index = counter
        oHelpItem.DisplayName = "Help"
        oHelpItem.Switch = "/help:replauthmode"
        oHelpItem.ExecuteOnDBLClick = True
        oHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItem.IsHelpItem = True
        oHelpItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oHelpItem

        '//------------------------------------------------------------------------------------------

        RetCode.Count = counter + 1

        ' Count is 10 at this point, one more than the Help item's index.
        Return RetCode

    End Function

End Module
