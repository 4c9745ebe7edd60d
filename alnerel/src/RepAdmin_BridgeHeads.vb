''' <summary>
''' Builds the ordered list of input items for the bridgeheads command form: a combo box choosing
''' which DSAs to list, three text boxes keyed to particular combo values, switch items for verbose
''' output, home server, credentials and retry, and a trailing help item. Every item goes through
''' the same steps: a fresh item is made, given the next index and the next syntax position counted
''' up from globalNextSyntaxPosition_, and appended by growing the collection's array by one slot.
''' The order of the appends therefore fixes both indexes and syntax positions. Count is assigned
''' only after the last append, from the final index.
''' </summary>
Module RepAdmin_BridgeHeads


    ' ======================================================================
    Public Function InitializeRepAdminBridgeHeadsData() As MyCommandItemCollection
        ' ======================================================================
        Dim aCollection As MyCommandItemCollection = New MyCommandItemCollection
        aCollection.ExtractDataOfSelectedItemOnly = False
        aCollection.IsEndOfBranch = True
        ' -1 lies below the first real index 0, so the collection starts with no item selected.
        aCollection.CurrentlySelectedItemIndex = -1

        ' This instance is replaced by InitializeMyCommandItem before it is used; only the
        ' variable carries over from item to item.
        Dim anItem As New MyCommandItem
        ' i starts one below zero and is raised before each item is filled, so the first item gets
        ' index 0 and i always holds the index of the last item appended.
        Dim i As Integer = -1
        ' Syntax positions run from the shared global and are raised before each item, so with a
        ' global of 20 the input items take 21 to 29 in append order.
        Dim lngSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' -----------------------
        ' DSA_List to enumerate
        ' -----------------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "DSA_List"
        anItem.InputControlType = InputControlTypeEnum.ComboBox
        anItem.AutoQuote = True

        ' The call with True, True comes before any entry; each entry then takes its index
        ' argument from its own IncrementComboIndex(False, False) call, made in listing order.
        IncrementComboIndex(True, True)
        ' Each entry pairs a shown label with the literal value placed in the command; "*" takes
        ' no further text, while the colon-ended values are the keys matched by the
        ' DependencyPolicies of items 1 to 3.
        SetComboBoxData(anItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

        anItem.ForceTextValueColorToSwitchColor = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ' ReDim Preserve grows the array to i + 1 slots and keeps the items already stored, so
        ' slot i is always the new last slot.
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' --------------
        ' Site name
        ' --------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "Site name"
        ' The site: key matches the combo value of item 0, tying this required box to that one
        ' choice.
        anItem.DependencyPolicies = "site:^1~2"
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.AutoQuote = True
        anItem.IsRequired = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' ------------------------
        ' Naming context
        ' ------------------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "NC"
        ' Three keys, one per NC-related combo value, so the one box serves nc:, pnc: and mnc:
        ' alike.
        anItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.AutoQuote = True
        anItem.IsRequired = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' -----------------------------
        ' FSMO DN/RDN
        ' -----------------------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "FSMO DN/RDN"
        ' Only four of the six fsmo_ combo values are keyed here; fsmo_dnm: and fsmo_schema: have
        ' no entry pointing at this box. Unlike the site and NC boxes, it is not marked required.
        anItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.AutoQuote = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' ---------
        ' /verbose
        ' ---------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "verbose"
        ' A check box carrying only a Switch; it has no DependencyPolicies, unlike items 1 to 3.
        anItem.Switch = "/verbose"
        anItem.InputControlType = InputControlTypeEnum.CheckBox
        anItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' --------------------
        ' Home server DNS name
        ' --------------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "Home server DNS name"
        ' The switch ends in a colon and the concatenation flag is set, built the same way as the
        ' /u: and /pw: items below.
        anItem.Switch = "/homeserver:"
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' --------------------------
        ' User credentials
        ' --------------------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "Domain\User"
        anItem.Switch = "/u:"
        anItem.AutoQuote = True
        ' Groups 5 here, 6 on the password and 74 on retry are the same numbers the checkprop
        ' module gives its matching items.
        anItem.SharedValuesGroupIndex = 5
        anItem.ConcatenateTextValueToPrevText = True
        anItem.InputControlType = InputControlTypeEnum.TextBox
        ' Pairs the text box with the Users browse dialog for picking the account.
        anItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        anItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' ---------------
        ' User's password
        ' ---------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "User's password"
        ' Keyed to /u:, the Switch of the item just before, so the password depends on the user
        ' item rather than on the combo.
        anItem.DependencyPolicies = "/u:^1~2"
        anItem.Switch = "/pw:"
        anItem.SharedValuesGroupIndex = 6
        anItem.IsRequired = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.IsPassword = True
        anItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' ------------------------
        ' Retry DC bining failure
        ' ----------------------
        anItem = InitializeMyCommandItem()
        i += 1 : lngSyntaxPosition += 1
        anItem.Index = i
        anItem.DisplayName = "Retry failed DC binding"
        anItem.Switch = "/retry"
        anItem.InputControlType = InputControlTypeEnum.CheckBox
        anItem.SharedValuesGroupIndex = 74
        anItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        anItem.SyntaxPosition = lngSyntaxPosition
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = anItem
        ' *********
        ' Help Item
        ' *********
        Dim helpItem As New MyCommandItem
        i += 1 : lngSyntaxPosition += 1
        helpItem.Index = i
        helpItem.DisplayName = "Help"
        ' The switch names this command's help topic; ExecuteOnDBLClick and IsHelpItem mark it
        ' apart from the input items.
        helpItem.Switch = "/help:bridgeheads"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        ' Takes globalNextSyntaxPosition_ itself rather than the running counter: with a global of
        ' 20 the inputs sit at 21 to 29 and help at 20.
        helpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve aCollection.Item(i)
        aCollection.Item(i) = helpItem

        ' Nine input items plus help give indexes 0 to 9, so Count is 10; it must follow the last
        ' append because it reads the final i.
        aCollection.Count = i + 1

        Return aCollection
    End Function

End Module
