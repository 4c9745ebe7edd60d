''' <summary>
''' Builds the parameter list for a repadmin remove-lingering-objects command line. It holds a
''' destination selector, text fields tied to the selector's site, naming context or FSMO choices, a
''' mandatory source GUID and naming context, and an advisory switch. After these come the same home
''' server, credential and retry items as the rehost list, then a help item. Items are appended in
''' order with consecutive Index and SyntaxPosition values based on globalNextSyntaxPosition_, which
''' the function reads but never changes. The remove menu calls it while that global is raised, so
''' its numbering sits above the remove switches.
''' </summary>
Module Initialize_RepAdmin_Remove_Lingering_Objects_Data
    Public Function InitializeRepAdminRemoveLingeringObjectsData() As MyCommandItemCollection
        Dim CmdItms As New MyCommandItemCollection
        With CmdItms
            ' Every item's data is collected, not only the selected item's, and IsEndOfBranch is
            ' set; none of the items below is given a SubCommandsCollection here.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim NewCmdItem As New MyCommandItem
        Dim NewHelpItem As MyCommandItem
        Dim iIndex As Integer = -1
        ' With the global at 4, as it is while the remove menu builds this list, Destination
        ' DSA_List gets 5, Source DSA GUID 9, Retry failed DC binding 15 and the help item 4.
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_
        With CmdItms

            'Destination DSA_List (mandatory combo box list with possible textbox)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Destination DSA_List"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextAndComboBox '5 - List of values\DSAs with \ without edit textboxes
            NewCmdItem.IsRequired = True
            NewCmdItem.AutoQuote = True
            ' IncrementComboIndex is called once with (True, True) before any entry is added. Each
            ' SetComboBoxData then takes its index from a call with (False, False), so the twelve
            ' entries get their indexes in the order listed. Inserting or reordering entries
            ' shifts those indexes.
            IncrementComboIndex(True, True)
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
            SetComboBoxData( _
            NewCmdItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
            NewCmdItem.ForceTextValueColorToSwitchColor = True
            NewCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Site name (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Site name"
            ' The policy begins with site:, one of the Destination DSA_List combo values, which
            ' ties this field to that choice.
            NewCmdItem.DependencyPolicies = "site:^1~2"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.AutoQuote = True
            NewCmdItem.IsRequired = True
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'NC (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "NC"
            ' Several combo values can share one field: the policy lists nc:, pnc: and mnc:,
            ' separated by commas, each with the same ^1~2 suffix used by every policy in this
            ' list.
            NewCmdItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.AutoQuote = True
            NewCmdItem.IsRequired = True
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'FSMO DN/RDN (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "FSMO DN/RDN"
            ' Names four FSMO combo values: fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg:. The
            ' fsmo_dnm: and fsmo_schema: entries do not appear in this policy.
            NewCmdItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.AutoQuote = True
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Source DSA GUID (mandatory)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Source DSA GUID"
            NewCmdItem.AutoQuote = True
            NewCmdItem.IsRequired = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            ' Group 4 colour marks the positional values that have no Switch, as it does in the
            ' rehost list. The selector and its dependent fields use group 1.
            NewCmdItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Naming context (mandatory)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Naming context"
            NewCmdItem.AutoQuote = True
            NewCmdItem.IsRequired = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Advisory mode (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Advisory mode"
            NewCmdItem.Switch = "/advisory_mode"
            ' Like the other CheckBox items, advisory mode contributes only its switch, with no
            ' typed value.
            NewCmdItem.InputControlType = InputControlTypeEnum.CheckBox '2 - Checkbox only - no edit box
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Home server DNS name (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Home server DNS name"
            NewCmdItem.Switch = "/homeserver:"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextAndCheckBox '6 - Optional DC textbox for LDAP command
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Domain\User (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Domain\User"
            NewCmdItem.Switch = "/u:"
            NewCmdItem.AutoQuote = True
            NewCmdItem.SharedValuesGroupIndex = 5
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.BrowseDialogType = BrowseDialogTypeStruct.Users
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'User's password (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "User's password"
            ' The /u: prefix matches the Switch of the Domain\User item just above, as in the
            ' rehost list.
            NewCmdItem.DependencyPolicies = "/u:^1~2"
            NewCmdItem.Switch = "/pw:"
            NewCmdItem.SharedValuesGroupIndex = 6
            NewCmdItem.IsRequired = True
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.IsPassword = True
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Retry failed DC binding (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Retry failed DC binding"
            NewCmdItem.Switch = "/retry"
            NewCmdItem.InputControlType = InputControlTypeEnum.CheckBox '2 - Checkbox only - no edit box
            NewCmdItem.SharedValuesGroupIndex = 74
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Help item (always present)
            NewHelpItem = New MyCommandItem
            iIndex += 1
            iSyntaxPosition += 1
            NewHelpItem.Index = iIndex
            NewHelpItem.DisplayName = "Help"
            NewHelpItem.Switch = "/help:removelingeringobjects"
            NewHelpItem.ExecuteOnDBLClick = True
            NewHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            NewHelpItem.IsHelpItem = True
            ' The help item takes globalNextSyntaxPosition_ itself, not the running counter. While
            ' the remove menu builds this list, that is the same raised value the menu gives its
            ' /removelingeringobjects item.
            NewHelpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewHelpItem

            ' With eleven parameters plus the help item, iIndex ends at 11 and Count becomes 12,
            ' which matches the array length.
            .Count = iIndex + 1
        End With
        Return CmdItms
    End Function
End Module
